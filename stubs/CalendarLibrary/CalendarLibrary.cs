// Stand-in for CalendarLibrary, an outside WinForms day-planner grid (not to be had here): the
// classes Calendar, DayColumn, WeekDayColumn, CalendarItem and DateMode, written from the calls of
// the appointment screen TerminVerwaltung. The grid shows one column per day from StartTime and
// one row per half hour; each CalendarItem's text stands in the cells it covers.
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace CalendarLibrary
{
    public enum DateMode { OneDay = 1, TwoDays = 2, ThreeDays = 3, FourDays = 4, FiveDays = 5 }

    public class CalendarItem
    {
        public CalendarItem(DateTime startTime, DateTime endTime, string text, bool allDay)
        {
            StartTime = startTime; EndTime = endTime; Text = text; AllDay = allDay;
        }
        public DateTime StartTime { get; }
        public DateTime EndTime { get; }
        public string Text { get; }
        public bool AllDay { get; }
    }

    public class DayColumn : DataGridViewTextBoxColumn
    {
        public DateTime StartTime { get; set; }
        public int WorkingHourStart { get; set; } = 8;
        public int WorkingHourEnd { get; set; } = 17;
    }

    public class WeekDayColumn : DataGridViewTextBoxColumn
    {
    }

    public class Calendar : DataGridView
    {
        public DateMode DateMode { get; set; } = DateMode.FiveDays;
        public DateTime StartTime { get; set; } = DateTime.Today;
        public List<CalendarItem> CalendarItems { get; } = new List<CalendarItem>();

        /// <summary>Rebuilds the columns (days from StartTime) and rows (half hours) and writes the items into them.</summary>
        public void InitializeDisplay()
        {
            Rows.Clear();
            Columns.Clear();
            DateTime first = StartTime.Date;
            for (int d = 0; d < (int)DateMode; d++)
                Columns.Add(new DayColumn { StartTime = first.AddDays(d), HeaderText = first.AddDays(d).ToString("ddd dd.MM.") });
            for (int slot = 0; slot < 48; slot++)
            {
                int row = Rows.Add();
                Rows[row].HeaderCell.Value = TimeSpan.FromMinutes(slot * 30).ToString(@"hh\:mm");
            }
            foreach (CalendarItem item in CalendarItems)
            {
                int day = (item.StartTime.Date - first).Days;
                if (day < 0 || day >= Columns.Count) continue;
                int from = item.AllDay ? 0 : item.StartTime.Hour * 2 + item.StartTime.Minute / 30;
                int to = item.AllDay ? 47 : Math.Max(from, Math.Min(47, (item.EndTime.Date > item.StartTime.Date ? 47 : (item.EndTime.Hour * 60 + item.EndTime.Minute - 1) / 30)));
                for (int slot = from; slot <= to; slot++)
                {
                    DataGridViewCell cell = Rows[slot].Cells[day];
                    cell.Value = cell.Value == null ? item.Text : cell.Value + "; " + item.Text;
                }
            }
        }
    }
}
