// Stands in for Excel automation (Microsoft.Office.Interop.Excel; there is no Excel to drive here).
// A workbook is kept in memory and SaveAs writes its sheets' cells to an .xls file through NPOI.
namespace Microsoft.Office.Interop.Excel
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;
    using NPOI.HSSF.UserModel;

    /// <summary>
    /// Cell values and bold rows live in each Worksheet until SaveAs; the Password, backup and
    /// access-mode arguments are ignored, and Quit does nothing.
    /// </summary>
    public enum XlFileFormat { xlWorkbookNormal }
    public enum XlSaveAsAccessMode { xlExclusive }

    public class Application
    {
        public Workbooks Workbooks { get; } = new Workbooks();
        public bool DisplayAlerts { get; set; }
        public void Quit() { }
    }

    public class Workbooks
    {
        public Workbook Add(object Template = null) { return new Workbook(); }
    }

    public class Workbook
    {
        string fileName;
        public Sheets Sheets { get; } = new Sheets();

        public void SaveAs(object Filename, object FileFormat = null, object Password = null, object WriteResPassword = null,
            object ReadOnlyRecommended = null, object CreateBackup = null, XlSaveAsAccessMode AccessMode = XlSaveAsAccessMode.xlExclusive)
        {
            fileName = Convert.ToString(Filename);
            var book = new HSSFWorkbook();
            var bold = book.CreateCellStyle();
            var font = book.CreateFont();
            font.IsBold = true;
            bold.SetFont(font);
            foreach (var ws in Sheets.List)
            {
                var sheet = book.CreateSheet(ws.Name);
                foreach (var c in ws.Cells.Where(c => c.Value != null && !(c.Value is DBNull)))
                {
                    var tc = Convert.GetTypeCode(c.Value);
                    var row = sheet.GetRow(c.Key.Item1 - 1) ?? sheet.CreateRow(c.Key.Item1 - 1);
                    var cell = row.CreateCell(c.Key.Item2 - 1);
                    // Dates are written as text, where Excel stores them as date serial numbers.
                    if (tc == TypeCode.DateTime) cell.SetCellValue(((DateTime)c.Value).ToString("yyyy-MM-dd HH:mm:ss"));
                    else if (tc >= TypeCode.SByte && tc <= TypeCode.Decimal) cell.SetCellValue(Convert.ToDouble(c.Value));
                    else cell.SetCellValue(Convert.ToString(c.Value));
                    if (ws.BoldRows.Contains(c.Key.Item1)) cell.CellStyle = bold;
                }
            }
            using (var fs = File.Create(fileName)) book.Write(fs);
        }

        public void Close(object SaveChanges = null)
        {
            if (SaveChanges is bool && (bool)SaveChanges && fileName != null) SaveAs(fileName);
        }
    }

    public class Sheets
    {
        internal readonly List<Worksheet> List = new List<Worksheet>();

        public Sheets() { List.Add(new Worksheet { Name = "Sheet1", Sheets = this }); }

        public object this[object Index] { get { return List[Convert.ToInt32(Index) - 1]; } }

        /// <summary>
        /// Count and Type are ignored and, with neither Before nor After, the sheet goes last,
        /// where Excel adds Count sheets before the active one.
        /// </summary>
        public object Add(object Before = null, object After = null, object Count = null, object Type = null)
        {
            var ws = new Worksheet { Name = "Sheet" + (List.Count + 1), Sheets = this };
            int at = Before is Worksheet ? List.IndexOf((Worksheet)Before) : After is Worksheet ? List.IndexOf((Worksheet)After) + 1 : List.Count;
            List.Insert(at, ws);
            return ws;
        }
    }

    public class Worksheet
    {
        string name;
        internal Sheets Sheets;
        internal readonly SortedDictionary<Tuple<int, int>, object> Cells = new SortedDictionary<Tuple<int, int>, object>();
        internal readonly HashSet<int> BoldRows = new HashSet<int>();

        public string Name
        {
            get { return name; }
            set
            {
                if (Sheets != null && Sheets.List.Any(s => s != this && string.Equals(s.Name, value, StringComparison.OrdinalIgnoreCase)))
                    throw new ArgumentException("A sheet named " + value + " already exists.");
                name = value;
            }
        }

        // An address such as "A1:E4".
        public Range Range(object Cell1, object Cell2 = null)
        {
            var parts = Convert.ToString(Cell1).Split(':').Select(ParseCell).ToArray();
            return new Range(this, parts[0].Item1, parts[0].Item2, parts.Last().Item1, parts.Last().Item2);
        }

        public Range Rows(object RowIndex)
        {
            int r = Convert.ToInt32(RowIndex);
            return new Range(this, r, 1, r, int.MaxValue);
        }

        static Tuple<int, int> ParseCell(string a)
        {
            int col = 0, i = 0;
            for (; i < a.Length && char.IsLetter(a[i]); i++) col = col * 26 + char.ToUpperInvariant(a[i]) - 'A' + 1;
            return Tuple.Create(int.Parse(a.Substring(i)), col);
        }
    }

    public class Range
    {
        readonly Worksheet sheet;
        readonly int row1, col1, row2, col2;

        internal Range(Worksheet sheet, int row1, int col1, int row2, int col2)
        {
            this.sheet = sheet; this.row1 = row1; this.col1 = col1; this.row2 = row2; this.col2 = col2;
        }

        // Takes a two-dimensional array laid from the range's top left cell.
        public object Value2
        {
            set
            {
                // A scalar throws InvalidCastException here, where Excel fills every cell of the
                // range with it.
                var a = (Array)value;
                for (int i = 0; i < a.GetLength(0) && row1 + i <= row2; i++)
                    for (int j = 0; j < a.GetLength(1) && col1 + j <= col2; j++)
                        sheet.Cells[Tuple.Create(row1 + i, col1 + j)] = a.GetValue(a.GetLowerBound(0) + i, a.GetLowerBound(1) + j);
            }
        }

        public Font Font { get { return new Font(sheet, row1, row2); } }
    }

    public class Font
    {
        readonly Worksheet sheet;
        readonly int row1, row2;

        internal Font(Worksheet sheet, int row1, int row2) { this.sheet = sheet; this.row1 = row1; this.row2 = row2; }

        public object Bold
        {
            // Bolds whole rows, so Range("A1:B1").Font.Bold bolds all of row 1, where Excel bolds
            // only the range's cells.
            set { for (int r = row1; r <= row2; r++) if (Convert.ToBoolean(value)) sheet.BoldRows.Add(r); else sheet.BoldRows.Remove(r); }
        }
    }
}
