// Stand-in for the ExcelDataReader.DataSet package (not served here): the AsDataSet extension and its
// configuration classes, only the members FIMANExcelKonverter calls. It reads through the served
// ExcelDataReader package: one DataTable per sheet, the columns untyped (object).
using System;
using System.Data;

namespace ExcelDataReader
{
    public class ExcelDataSetConfiguration
    {
        /// <summary>Only false is used: the columns stay of type object.</summary>
        public bool UseColumnDataType { get; set; } = true;
        public Func<IExcelDataReader, ExcelDataTableConfiguration> ConfigureDataTable { get; set; }
    }

    public class ExcelDataTableConfiguration
    {
        public string EmptyColumnNamePrefix { get; set; } = "Column";
        public bool UseHeaderRow { get; set; } = false;
    }

    public static class ExcelDataReaderExtensions
    {
        /// <summary>
        /// One table per sheet, named after the sheet. The first row gives the column names when
        /// UseHeaderRow is set, else the columns are Column0, Column1, ... Empty rows between data rows
        /// stay, empty rows at the end are dropped.
        /// </summary>
        public static DataSet AsDataSet(this IExcelDataReader self, ExcelDataSetConfiguration configuration = null)
        {
            configuration = configuration ?? new ExcelDataSetConfiguration();
            self.Reset();
            var result = new DataSet();
            do
            {
                var tableConfiguration = configuration.ConfigureDataTable?.Invoke(self) ?? new ExcelDataTableConfiguration();
                result.Tables.Add(AsDataTable(self, tableConfiguration));
            }
            while (self.NextResult());
            result.AcceptChanges();
            self.Reset();
            return result;
        }

        private static DataTable AsDataTable(IExcelDataReader self, ExcelDataTableConfiguration configuration)
        {
            var result = new DataTable { TableName = self.Name };
            bool first = true;
            int emptyRows = 0;
            while (self.Read())
            {
                if (first)
                {
                    for (int i = 0; i < self.FieldCount; i++)
                    {
                        string name = configuration.UseHeaderRow ? Convert.ToString(self.GetValue(i)) : null;
                        if (string.IsNullOrEmpty(name)) name = configuration.EmptyColumnNamePrefix + i;
                        string unique = name;
                        for (int n = 2; result.Columns.Contains(unique); n++) unique = name + "_" + n;
                        result.Columns.Add(unique, typeof(object));
                    }
                    first = false;
                    if (configuration.UseHeaderRow) continue;
                }
                bool empty = true;
                for (int i = 0; i < self.FieldCount && empty; i++) empty = self.GetValue(i) == null;
                if (empty)
                {
                    emptyRows++;
                    continue;
                }
                for (; emptyRows > 0; emptyRows--) result.Rows.Add(result.NewRow());
                var row = result.NewRow();
                for (int i = 0; i < result.Columns.Count && i < self.FieldCount; i++) row[i] = self.GetValue(i) ?? DBNull.Value;
                result.Rows.Add(row);
            }
            return result;
        }
    }
}
