// Stand-in for System.Windows.Forms.DataVisualization.Charting (the Chart control of .NET Framework), whose Mono
// build is not implemented (adding a ChartArea, Series, Legend or Title throws NotImplementedException).
// A plain renderer: the Chart is a Control that keeps its chart areas, series with their points, legends and
// titles, and paints each series with System.Drawing as a line, or as columns or pie slices where its ChartType
// says so, scaled to the values of its points, with the title and legend texts. Properties that only style the
// drawing (3D, gradients, shadows, cursors, borders, fonts of single parts) are kept and otherwise ignored.
// Only the types and members the FIMAN screens use.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Linq;

namespace System.Windows.Forms.DataVisualization.Charting
{
    public enum SeriesChartType
    {
        Point = 0, Line = 3, Spline = 4, Bar = 7, Column = 10, Area = 13, Pie = 17, Doughnut = 18,
        Stock = 19, Candlestick = 20, ErrorBar = 27, ThreeLineBreak = 30
    }

    public enum ChartValueType { Auto, Double, Single, Int32, Int64, UInt32, UInt64, String, DateTime, Date, Time, DateTimeOffset }

    public enum ChartDashStyle { NotSet, Dash, DashDot, DashDotDot, Dot, Solid }

    public enum GradientStyle { None, LeftRight, TopBottom, Center, DiagonalLeft, DiagonalRight, HorizontalCenter, VerticalCenter }

    public enum BorderSkinStyle { None, Emboss, Raised, Sunken }

    public enum LegendStyle { Column, Row, Table }

    public enum Docking { Top, Right, Bottom, Left }

    public enum MarkerStyle { None, Square, Circle, Diamond, Triangle, Cross }

    /// <summary>An element of a chart that its collection finds by name.</summary>
    public abstract class ChartNamedElement
    {
        private string _name = "";
        internal Chart Owner;

        public virtual string Name
        {
            get => _name;
            set { _name = value ?? ""; Invalidate(); }
        }

        internal void Invalidate() => Owner?.Invalidate();
    }

    /// <summary>The chart's named collections: they keep what is added, find it by name and tell the chart to repaint.</summary>
    public class ChartNamedElementCollection<T> : Collection<T> where T : ChartNamedElement, new()
    {
        private readonly Chart _chart;
        private readonly string _prefix;

        internal ChartNamedElementCollection(Chart chart, string prefix)
        {
            _chart = chart;
            _prefix = prefix;
        }

        public T this[string name]
        {
            get
            {
                T element = FindByName(name);
                if (element == null)
                    throw new ArgumentException($"A chart element with the name '{name}' could not be found in the '{GetType().Name}'.");
                return element;
            }
            set => this[IndexOf(name)] = value;
        }

        public T FindByName(string name) => this.FirstOrDefault(e => e.Name == name);

        public T Add(string name)
        {
            var element = new T { Name = name };
            Add(element);
            return element;
        }

        public int IndexOf(string name)
        {
            for (int i = 0; i < Count; i++)
                if (this[i].Name == name) return i;
            return -1;
        }

        protected override void InsertItem(int index, T item)
        {
            if (string.IsNullOrEmpty(item.Name))
            {
                int n = 1;
                while (FindByName(_prefix + n) != null) n++;
                item.Name = _prefix + n;
            }
            else if (FindByName(item.Name) != null)
                throw new ArgumentException($"A chart element with the name '{item.Name}' already exists in the '{GetType().Name}'.");
            item.Owner = _chart;
            base.InsertItem(index, item);
            _chart?.Invalidate();
        }

        protected override void SetItem(int index, T item)
        {
            item.Owner = _chart;
            base.SetItem(index, item);
            _chart?.Invalidate();
        }

        protected override void RemoveItem(int index)
        {
            base.RemoveItem(index);
            _chart?.Invalidate();
        }

        protected override void ClearItems()
        {
            base.ClearItems();
            _chart?.Invalidate();
        }
    }

    public class SeriesCollection : ChartNamedElementCollection<Series>
    {
        internal SeriesCollection(Chart chart) : base(chart, "Series") { }
    }

    public class ChartAreaCollection : ChartNamedElementCollection<ChartArea>
    {
        internal ChartAreaCollection(Chart chart) : base(chart, "ChartArea") { }
    }

    public class LegendCollection : ChartNamedElementCollection<Legend>
    {
        internal LegendCollection(Chart chart) : base(chart, "Legend") { }
    }

    public class TitleCollection : ChartNamedElementCollection<Title>
    {
        internal TitleCollection(Chart chart) : base(chart, "Title") { }
    }

    /// <summary>The frame drawn around the chart (kept, not drawn).</summary>
    public class BorderSkin
    {
        public BorderSkinStyle SkinStyle { get; set; }
        public Color PageColor { get; set; } = Color.White;
    }

    public class PrintingManager
    {
        private readonly Chart _chart;
        internal PrintingManager(Chart chart) { _chart = chart; }
        public void PrintPaint(Graphics graphics, Rectangle position) => _chart.PaintChart(graphics, position);
    }

    public class Chart : Control, ISupportInitialize
    {
        private static readonly Color[] Palette =
        {
            Color.FromArgb(65, 140, 240), Color.FromArgb(252, 180, 65), Color.FromArgb(224, 64, 10),
            Color.FromArgb(5, 100, 146), Color.FromArgb(191, 191, 191), Color.FromArgb(26, 59, 105),
            Color.FromArgb(255, 227, 130), Color.FromArgb(18, 156, 221), Color.FromArgb(202, 107, 75),
            Color.FromArgb(0, 92, 219), Color.FromArgb(243, 210, 136), Color.FromArgb(80, 99, 129)
        };

        public Chart()
        {
            Series = new SeriesCollection(this);
            ChartAreas = new ChartAreaCollection(this);
            Legends = new LegendCollection(this);
            Titles = new TitleCollection(this);
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint, true);
            BackColor = Color.White;
        }

        public SeriesCollection Series { get; }
        public ChartAreaCollection ChartAreas { get; }
        public LegendCollection Legends { get; }
        public TitleCollection Titles { get; }
        public Color BackSecondaryColor { get; set; }
        public GradientStyle BackGradientStyle { get; set; }
        public Color BorderlineColor { get; set; }
        public ChartDashStyle BorderlineDashStyle { get; set; }
        public int BorderlineWidth { get; set; } = 1;
        public BorderSkin BorderSkin { get; } = new BorderSkin();
        public bool IsSoftShadows { get; set; } = true;

        protected override System.Drawing.Size DefaultSize => new System.Drawing.Size(300, 300);

        public void BeginInit() { }

        public void EndInit() => Invalidate();

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            PaintChart(e.Graphics, ClientRectangle);
        }

        /// <summary>Prints the chart as it is shown: Printing.PrintPaint draws it into the page's rectangle.</summary>
        public PrintingManager Printing => new PrintingManager(this);

        internal void PaintChart(Graphics g, Rectangle rest)
        {
            g.SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias;
            rest.Inflate(-4, -4);
            if (rest.Width < 20 || rest.Height < 20) return;

            foreach (Title title in Titles)
            {
                if (!title.Visible || string.IsNullOrEmpty(title.Text)) continue;
                Font font = title.Font ?? Font;
                int h = (int)Math.Ceiling(g.MeasureString(title.Text, font, rest.Width).Height);
                var box = title.Docking == Docking.Bottom
                    ? new Rectangle(rest.X, rest.Bottom - h, rest.Width, h)
                    : new Rectangle(rest.X, rest.Y, rest.Width, h);
                using (var brush = new SolidBrush(title.ForeColor.IsEmpty ? ForeColor : title.ForeColor))
                using (var format = new StringFormat { Alignment = StringAlignment.Center })
                    g.DrawString(title.Text, font, brush, box, format);
                if (title.Docking == Docking.Bottom) rest.Height -= h; else { rest.Y += h; rest.Height -= h; }
            }

            // A legend docked inside a chart area is written over that area once it is drawn.
            foreach (Legend legend in Legends)
            {
                if (!legend.Enabled || InsideArea(legend)) continue;
                var entries = LegendEntries(legend);
                if (entries.Count == 0) continue;
                rest = PaintLegend(g, legend, entries, rest);
            }

            var areas = ChartAreas.Where(a => a.Visible).ToList();
            for (int i = 0; i < areas.Count; i++)
            {
                ChartArea area = areas[i];
                Rectangle box;
                if (area.Position.Auto)
                    box = new Rectangle(rest.X, rest.Y + rest.Height * i / areas.Count, rest.Width, rest.Height / areas.Count);
                else
                    box = new Rectangle(rest.X + (int)(rest.Width * area.Position.X / 100), rest.Y + (int)(rest.Height * area.Position.Y / 100),
                                        (int)(rest.Width * area.Position.Width / 100), (int)(rest.Height * area.Position.Height / 100));
                if (box.Width < 20 || box.Height < 20) continue;
                PaintArea(g, area, box, SeriesOf(area));
                foreach (Legend legend in Legends)
                {
                    if (!legend.Enabled || !InsideArea(legend) || legend.DockedToChartArea != area.Name) continue;
                    var entries = LegendEntries(legend);
                    if (entries.Count > 0) PaintLegend(g, legend, entries, box);
                }
            }
        }

        private bool InsideArea(Legend legend) => legend.IsDockedInsideChartArea && ChartAreas.FindByName(legend.DockedToChartArea) != null;

        private List<Series> SeriesOf(ChartArea area)
        {
            string first = ChartAreas.Count > 0 ? ChartAreas[0].Name : "";
            return Series.Where(s => s.Enabled && (s.ChartArea == area.Name || (s.ChartArea == "" && area.Name == first))).ToList();
        }

        internal Color ColorOf(Series series) => series.Color.IsEmpty ? Palette[Math.Max(0, Series.IndexOf(series)) % Palette.Length] : series.Color;

        private static Color ColorOf(Series series, int pointIndex)
        {
            Color c = series.Points[pointIndex].Color;
            return c.IsEmpty ? Palette[pointIndex % Palette.Length] : c;
        }

        private List<KeyValuePair<string, Color>> LegendEntries(Legend legend)
        {
            string first = Legends.Count > 0 ? Legends[0].Name : "";
            var entries = new List<KeyValuePair<string, Color>>();
            foreach (Series s in Series)
            {
                if (!s.Enabled || !s.IsVisibleInLegend || !(s.Legend == legend.Name || (s.Legend == "" && legend.Name == first))) continue;
                if (s.ChartType == SeriesChartType.Pie || s.ChartType == SeriesChartType.Doughnut)
                {
                    for (int i = 0; i < s.Points.Count; i++)
                    {
                        DataPoint p = s.Points[i];
                        string text = !string.IsNullOrEmpty(p.LegendText) ? p.LegendText : !string.IsNullOrEmpty(p.AxisLabel) ? p.AxisLabel : p.Label;
                        entries.Add(new KeyValuePair<string, Color>(text ?? "", ColorOf(s, i)));
                    }
                }
                else
                    entries.Add(new KeyValuePair<string, Color>(string.IsNullOrEmpty(s.LegendText) ? s.Name : s.LegendText, ColorOf(s)));
            }
            return entries;
        }

        /// <summary>Writes the legend's title and entries at its docking side and hands back the room that is left.</summary>
        private Rectangle PaintLegend(Graphics g, Legend legend, List<KeyValuePair<string, Color>> entries, Rectangle rest)
        {
            Font font = legend.Font ?? Font;
            int line = (int)Math.Ceiling(font.GetHeight(g)) + 2;
            var lines = new List<KeyValuePair<string, Color>>();
            if (!string.IsNullOrEmpty(legend.Title)) lines.Add(new KeyValuePair<string, Color>(legend.Title, Color.Empty));
            lines.AddRange(entries);
            bool side = legend.Docking == Docking.Left || legend.Docking == Docking.Right;
            int width = Math.Min(rest.Width / 3, (int)lines.Max(l => g.MeasureString(l.Key, font).Width) + line + 8);
            Rectangle box;
            if (side)
            {
                box = legend.Docking == Docking.Left
                    ? new Rectangle(rest.X, rest.Y, width, rest.Height)
                    : new Rectangle(rest.Right - width, rest.Y, width, rest.Height);
                rest.Width -= width;
                if (legend.Docking == Docking.Left) rest.X += width;
            }
            else
            {
                int perRow = Math.Max(1, rest.Width / Math.Max(1, width));
                int height = Math.Min(rest.Height / 3, line * ((lines.Count + perRow - 1) / perRow));
                box = legend.Docking == Docking.Top
                    ? new Rectangle(rest.X, rest.Y, rest.Width, height)
                    : new Rectangle(rest.X, rest.Bottom - height, rest.Width, height);
                rest.Height -= height;
                if (legend.Docking == Docking.Top) rest.Y += height;
            }
            if (!legend.BackColor.IsEmpty)
                using (var back = new SolidBrush(legend.BackColor)) g.FillRectangle(back, box);
            using (var text = new SolidBrush(legend.ForeColor.IsEmpty ? ForeColor : legend.ForeColor))
            {
                int x = box.X, y = box.Y;
                foreach (var entry in lines)
                {
                    if (!side && x + width > box.Right && x > box.X) { x = box.X; y += line; }
                    if (y + line > box.Bottom + 1) break;
                    if (!entry.Value.IsEmpty)
                        using (var swatch = new SolidBrush(entry.Value)) g.FillRectangle(swatch, x + 2, y + 3, line - 6, line - 6);
                    g.DrawString(entry.Key, font, text, new RectangleF(x + line, y, width - line, line));
                    if (side) y += line; else x += width;
                }
            }
            return rest;
        }

        private void PaintArea(Graphics g, ChartArea area, Rectangle box, List<Series> series)
        {
            if (!area.BackColor.IsEmpty)
                using (var back = new SolidBrush(area.BackColor)) g.FillRectangle(back, box);

            Series pie = series.FirstOrDefault(s => s.ChartType == SeriesChartType.Pie || s.ChartType == SeriesChartType.Doughnut);
            if (pie != null)
            {
                PaintPie(g, pie, box);
                return;
            }

            var filled = series.Where(s => s.Points.Count > 0).ToList();
            var values = filled.SelectMany(s => s.Points.SelectMany(p => p.YValues)).Where(v => !double.IsNaN(v) && !double.IsInfinity(v)).ToList();
            if (values.Count == 0) return;
            double yMin = values.Min(), yMax = values.Max();
            bool columns = filled.Any(s => s.ChartType == SeriesChartType.Column || s.ChartType == SeriesChartType.Bar);
            if ((area.AxisY.IsStartedFromZero || columns) && yMin > 0) yMin = 0;
            if ((area.AxisY.IsStartedFromZero || columns) && yMax < 0) yMax = 0;
            if (!double.IsNaN(area.AxisY.Minimum)) yMin = area.AxisY.Minimum;
            if (!double.IsNaN(area.AxisY.Maximum)) yMax = area.AxisY.Maximum;
            if (yMax <= yMin) { yMax = yMin + 1; yMin -= 1; }

            // Points whose X values are all 0 (added with a text or with Y values only) stand at their index.
            bool indexed = filled.All(s => s.IsXValueIndexed || s.Points.All(p => p.XValue == 0));
            double xMin, xMax;
            if (indexed) { xMin = 0.5; xMax = filled.Max(s => s.Points.Count) + 0.5; }
            else
            {
                xMin = filled.Min(s => s.Points.Min(p => p.XValue));
                xMax = filled.Max(s => s.Points.Max(p => p.XValue));
                if (columns || xMax <= xMin) { xMin -= 0.5; xMax += 0.5; }
            }

            Font labelFont = area.AxisY.LabelStyle.Font ?? Font;
            string[] yTexts = Enumerable.Range(0, 5).Select(i => (yMin + (yMax - yMin) * i / 4).ToString("#,##0.##", CultureInfo.CurrentCulture)).ToArray();
            int left = (int)yTexts.Max(t => g.MeasureString(t, labelFont).Width) + 6;
            int bottom = (int)Math.Ceiling(labelFont.GetHeight(g)) + 6;
            var plot = new Rectangle(box.X + left, box.Y + 6, box.Width - left - 10, box.Height - bottom - 6);
            if (plot.Width < 10 || plot.Height < 10) return;

            Func<double, float> X = x => plot.X + (float)((x - xMin) / (xMax - xMin) * plot.Width);
            Func<double, float> Y = y => plot.Bottom - (float)((y - yMin) / (yMax - yMin) * plot.Height);

            Color axisColor = area.AxisX.LineColor.IsEmpty ? Color.Black : area.AxisX.LineColor;
            using (var gridPen = new Pen(area.AxisY.MajorGrid.LineColor.IsEmpty ? Color.LightGray : area.AxisY.MajorGrid.LineColor))
            using (var axisPen = new Pen(axisColor))
            using (var yText = new SolidBrush(area.AxisY.LabelStyle.ForeColor.IsEmpty ? ForeColor : area.AxisY.LabelStyle.ForeColor))
            using (var xText = new SolidBrush(area.AxisX.LabelStyle.ForeColor.IsEmpty ? ForeColor : area.AxisX.LabelStyle.ForeColor))
            using (var right = new StringFormat { Alignment = StringAlignment.Far, LineAlignment = StringAlignment.Center })
            using (var center = new StringFormat { Alignment = StringAlignment.Center })
            {
                for (int i = 0; i < 5; i++)
                {
                    float y = Y(yMin + (yMax - yMin) * i / 4);
                    if (area.AxisY.MajorGrid.Enabled) g.DrawLine(gridPen, plot.X, y, plot.Right, y);
                    g.DrawString(yTexts[i], labelFont, yText, new RectangleF(box.X, y - 10, left - 4, 20), right);
                }
                g.DrawLine(axisPen, plot.X, plot.Y, plot.X, plot.Bottom);
                g.DrawLine(axisPen, plot.X, Y(Math.Max(yMin, Math.Min(yMax, 0))), plot.Right, Y(Math.Max(yMin, Math.Min(yMax, 0))));

                Font xFont = area.AxisX.LabelStyle.Font ?? Font;
                Series first = filled[0];
                int count = indexed ? first.Points.Count : 5;
                float room = 0;
                for (int i = 0; i < count; i++)
                {
                    string text; float x;
                    if (indexed) { text = first.Points[i].AxisLabel; x = X(i + 1); }
                    else
                    {
                        double v = xMin + (xMax - xMin) * i / 4;
                        x = X(v);
                        text = first.XValueType == ChartValueType.DateTime || first.XValueType == ChartValueType.Date
                            ? DateTime.FromOADate(v).ToString("d", CultureInfo.CurrentCulture)
                            : first.XValueType == ChartValueType.Time ? DateTime.FromOADate(v).ToString("t", CultureInfo.CurrentCulture)
                            : v.ToString("#,##0.##", CultureInfo.CurrentCulture);
                    }
                    if (string.IsNullOrEmpty(text) || x < room) continue;
                    float w = g.MeasureString(text, xFont).Width;
                    g.DrawString(text, xFont, xText, x, plot.Bottom + 3, center);
                    room = x + w + 4;
                }
            }

            var columnSeries = filled.Where(s => s.ChartType == SeriesChartType.Column || s.ChartType == SeriesChartType.Bar).ToList();
            float slot = indexed ? plot.Width / (float)(xMax - xMin) : plot.Width / (float)Math.Max(1, filled.Max(s => s.Points.Count) + 1);
            foreach (Series s in filled)
            {
                Func<int, double> xOf = i => indexed ? i + 1 : s.Points[i].XValue;
                int last = s.YValuesPerPoint >= 4 ? 3 : 0;
                Func<DataPoint, double> yOf = p => p.YValues.Length > last ? p.YValues[last] : p.YValues.Length > 0 ? p.YValues[0] : 0;
                int col = columnSeries.IndexOf(s);
                if (col >= 0)
                {
                    float w = slot * 0.8f / columnSeries.Count;
                    for (int i = 0; i < s.Points.Count; i++)
                    {
                        float x = X(xOf(i)) - slot * 0.4f + col * w, y0 = Y(Math.Max(yMin, Math.Min(yMax, 0))), y = Y(yOf(s.Points[i]));
                        using (var brush = new SolidBrush(s.Points[i].Color.IsEmpty ? ColorOf(s) : s.Points[i].Color))
                            g.FillRectangle(brush, x, Math.Min(y, y0), Math.Max(1, w - 1), Math.Abs(y0 - y));
                    }
                }
                else
                {
                    var points = Enumerable.Range(0, s.Points.Count).Select(i => new PointF(X(xOf(i)), Y(yOf(s.Points[i])))).ToArray();
                    using (var pen = new Pen(ColorOf(s), Math.Max(1, s.BorderWidth)))
                    {
                        if (points.Length > 1) g.DrawLines(pen, points);
                        else g.DrawEllipse(pen, points[0].X - 2, points[0].Y - 2, 4, 4);
                    }
                }
                if (s.IsValueShownAsLabel)
                    using (var brush = new SolidBrush(s.LabelForeColor.IsEmpty ? ForeColor : s.LabelForeColor))
                        for (int i = 0; i < s.Points.Count; i++)
                            g.DrawString(yOf(s.Points[i]).ToString("#,##0.##", CultureInfo.CurrentCulture), Font, brush, X(xOf(i)), Y(yOf(s.Points[i])) - Font.Height);
            }
        }

        private void PaintPie(Graphics g, Series s, Rectangle box)
        {
            double total = s.Points.Sum(p => p.YValues.Length > 0 ? Math.Abs(p.YValues[0]) : 0);
            if (total <= 0) return;
            int d = Math.Min(box.Width, box.Height) - 20;
            if (d < 10) return;
            var pie = new Rectangle(box.X + (box.Width - d) / 2, box.Y + (box.Height - d) / 2, d, d);
            float start = -90;
            using (var text = new SolidBrush(s.LabelForeColor.IsEmpty ? ForeColor : s.LabelForeColor))
            using (var center = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
                for (int i = 0; i < s.Points.Count; i++)
                {
                    DataPoint p = s.Points[i];
                    float sweep = (float)(Math.Abs(p.YValues.Length > 0 ? p.YValues[0] : 0) / total * 360);
                    using (var brush = new SolidBrush(ColorOf(s, i))) g.FillPie(brush, pie, start, sweep);
                    string label = !string.IsNullOrEmpty(p.Label) ? p.Label : p.AxisLabel;
                    if (!string.IsNullOrEmpty(label) && sweep > 8)
                    {
                        double mid = (start + sweep / 2) * Math.PI / 180;
                        g.DrawString(label, s.Font ?? Font, text, (float)(pie.X + d / 2 + Math.Cos(mid) * d / 3), (float)(pie.Y + d / 2 + Math.Sin(mid) * d / 3), center);
                    }
                    start += sweep;
                }
        }
    }

    /// <summary>Where an element stands in the chart, in percent of the chart (Auto: laid out by the chart).</summary>
    public class ElementPosition
    {
        public bool Auto { get; set; } = true;
        private float _x, _y, _width, _height;
        public float X { get => _x; set { _x = value; Auto = false; } }
        public float Y { get => _y; set { _y = value; Auto = false; } }
        public float Width { get => _width; set { _width = value; Auto = false; } }
        public float Height { get => _height; set { _height = value; Auto = false; } }
    }

    public class ChartArea3DStyle
    {
        public bool Enable3D { get; set; }
        public int WallWidth { get; set; } = 7;
        public int Rotation { get; set; } = 30;
        public bool IsRightAngleAxes { get; set; } = true;
        public bool IsClustered { get; set; }
        public int Perspective { get; set; }
        public int Inclination { get; set; } = 30;
        public int PointGapDepth { get; set; } = 100;
    }

    public class Cursor
    {
        public bool IsUserEnabled { get; set; }
        public bool IsUserSelectionEnabled { get; set; }
    }

    public class Grid
    {
        public bool Enabled { get; set; } = true;
        public Color LineColor { get; set; } = Color.Black;
    }

    public class TickMark
    {
        public bool Enabled { get; set; } = true;
    }

    public class LabelStyle
    {
        public Color ForeColor { get; set; } = Color.Black;
        public Font Font { get; set; }
        public bool IsEndLabelVisible { get; set; } = true;
    }

    public class Axis
    {
        public Color LineColor { get; set; } = Color.Black;
        public Color TitleForeColor { get; set; } = Color.Black;
        public bool IsStartedFromZero { get; set; } = true;
        public bool IsLabelAutoFit { get; set; } = true;
        public double Minimum { get; set; } = double.NaN;
        public double Maximum { get; set; } = double.NaN;
        public Grid MajorGrid { get; } = new Grid();
        public TickMark MajorTickMark { get; } = new TickMark();
        public LabelStyle LabelStyle { get; set; } = new LabelStyle();
    }

    public class ChartArea : ChartNamedElement
    {
        public ChartArea() { }

        public ChartArea(string name) { Name = name; }

        public Color BackColor { get; set; }
        public Color BackSecondaryColor { get; set; }
        public GradientStyle BackGradientStyle { get; set; }
        public Color ShadowColor { get; set; }
        public Color BorderColor { get; set; } = Color.Black;
        public ChartDashStyle BorderDashStyle { get; set; }
        public string AlignWithChartArea { get; set; } = "";
        public bool Visible { get; set; } = true;
        public ChartArea3DStyle Area3DStyle { get; } = new ChartArea3DStyle();
        public Axis AxisX { get; } = new Axis();
        public Axis AxisY { get; } = new Axis();
        public Axis AxisX2 { get; } = new Axis();
        public Axis AxisY2 { get; } = new Axis();
        public Cursor CursorX { get; } = new Cursor();
        public Cursor CursorY { get; } = new Cursor();
        public ElementPosition Position { get; } = new ElementPosition();
    }

    public class Legend : ChartNamedElement
    {
        public Legend() { }

        public Legend(string name) { Name = name; }

        public bool Enabled { get; set; } = true;
        public string Title { get; set; } = "";
        public bool IsTextAutoFit { get; set; } = true;
        public Font Font { get; set; }
        public Color BackColor { get; set; }
        public Color ForeColor { get; set; } = Color.Black;
        public string DockedToChartArea { get; set; } = "NotSet";
        public LegendStyle LegendStyle { get; set; } = LegendStyle.Table;
        public bool IsDockedInsideChartArea { get; set; } = true;
        public Docking Docking { get; set; } = Docking.Right;
        public StringAlignment Alignment { get; set; }
        public Color TitleSeparatorColor { get; set; }
        public Color TitleForeColor { get; set; }
        public Color ItemColumnSeparatorColor { get; set; }
        public Color HeaderSeparatorColor { get; set; }
        public bool IsEquallySpacedItems { get; set; }
    }

    public class Title : ChartNamedElement
    {
        private string _text = "";

        public Title() { }

        public Title(string text) { Text = text; }

        public string Text { get => _text; set { _text = value ?? ""; Invalidate(); } }
        public bool Visible { get; set; } = true;
        public Font Font { get; set; }
        public Color ForeColor { get; set; } = Color.Black;
        public Color ShadowColor { get; set; }
        public int ShadowOffset { get; set; }
        public Docking Docking { get; set; } = Docking.Top;
    }

    /// <summary>Custom properties ("Name=Value, ...") of a series or point, kept as text.</summary>
    public class DataPointCustomProperties : ChartNamedElement
    {
        private readonly Dictionary<string, string> _custom = new Dictionary<string, string>();

        public string this[string name]
        {
            get => _custom.TryGetValue(name, out string value) ? value : null;
            set => _custom[name] = value;
        }

        public string CustomProperties
        {
            get => string.Join(", ", _custom.Select(p => p.Key + "=" + p.Value));
            set
            {
                _custom.Clear();
                foreach (string part in (value ?? "").Split(','))
                {
                    int eq = part.IndexOf('=');
                    if (eq > 0) _custom[part.Substring(0, eq).Trim()] = part.Substring(eq + 1).Trim();
                }
            }
        }

        public Color Color { get; set; }
        public Color BorderColor { get; set; }
        public int BorderWidth { get; set; } = 1;
        public string Label { get; set; } = "";
        public string LegendText { get; set; } = "";
        public string AxisLabel { get; set; } = "";
        public string ToolTip { get; set; } = "";
        public string LabelToolTip { get; set; } = "";
        public Color LabelForeColor { get; set; }
        public bool IsValueShownAsLabel { get; set; }
        public bool IsVisibleInLegend { get; set; } = true;
        public Font Font { get; set; }
        public MarkerStyle MarkerStyle { get; set; }
        public string MarkerImage { get; set; } = "";
    }

    public class DataPoint : DataPointCustomProperties
    {
        public DataPoint() { YValues = new double[] { 0 }; }

        public DataPoint(double xValue, double yValue)
        {
            XValue = xValue;
            YValues = new[] { yValue };
        }

        public double XValue { get; set; }
        public double[] YValues { get; set; }
    }

    /// <summary>The points of a series, in the order added.</summary>
    public class DataPointCollection : Collection<DataPoint>
    {
        private readonly Series _series;

        internal DataPointCollection(Series series) { _series = series; }

        /// <summary>Adds a point at X with the Y values; a text X becomes the point's axis label (the point stands at its index).</summary>
        public int AddXY(object xValue, params object[] yValue)
        {
            var point = new DataPoint();
            if (xValue is string text)
            {
                point.AxisLabel = text;
                point.XValue = 0;
            }
            else if (xValue is DateTime date)
                point.XValue = date.ToOADate();
            else if (xValue != null)
                point.XValue = Convert.ToDouble(xValue, CultureInfo.InvariantCulture);
            point.YValues = YValuesOf(yValue);
            Add(point);
            return Count - 1;
        }

        /// <summary>Y values given one by one or as one array.</summary>
        private static double[] YValuesOf(object[] yValue)
        {
            var values = new List<double>();
            foreach (object y in yValue ?? new object[0])
            {
                if (y is Array array)
                    foreach (object item in array) values.Add(ToDouble(item));
                else
                    values.Add(ToDouble(y));
            }
            if (values.Count == 0) values.Add(0);
            return values.ToArray();
        }

        private static double ToDouble(object value)
        {
            if (value == null || value is DBNull) return 0;
            if (value is DateTime date) return date.ToOADate();
            return Convert.ToDouble(value, CultureInfo.CurrentCulture);
        }

        protected override void InsertItem(int index, DataPoint item)
        {
            base.InsertItem(index, item);
            _series.Invalidate();
        }

        protected override void ClearItems()
        {
            base.ClearItems();
            _series.Invalidate();
        }

        protected override void RemoveItem(int index)
        {
            base.RemoveItem(index);
            _series.Invalidate();
        }
    }

    public class Series : DataPointCustomProperties
    {
        private SeriesChartType _chartType = SeriesChartType.Column;

        public Series() { Points = new DataPointCollection(this); }

        public Series(string name) : this() { Name = name; }

        public DataPointCollection Points { get; }
        public string ChartArea { get; set; } = "";
        public string Legend { get; set; } = "";
        public SeriesChartType ChartType { get => _chartType; set { _chartType = value; Invalidate(); } }
        public ChartValueType XValueType { get; set; }
        public ChartValueType YValueType { get; set; }
        public int YValuesPerPoint { get; set; } = 1;
        public bool Enabled { get; set; } = true;
        public bool IsXValueIndexed { get; set; }
        public SmartLabelStyle SmartLabelStyle { get; } = new SmartLabelStyle();
    }

    public class SmartLabelStyle
    {
        public Color CalloutLineColor { get; set; } = Color.Black;
    }
}
