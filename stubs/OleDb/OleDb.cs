// Stands in for System.Data.OleDb with the Jet 4.0 provider, which Mono does not have. It sits in the
// global namespace OleDb, which the client's "OleDb.OleDbConnection" finds before System.Data.OleDb.
// An Access database (.mdb) is a SQLite file at the same path, made on first open from the .sql file
// of the same name beside the program; an "Excel 8.0" source is a workbook read through ExcelDataReader,
// each sheet a table named "<sheet>$" whose first row holds the column names.
namespace OleDb
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Data.Common;
    using System.IO;
    using System.Linq;
    using System.Text.RegularExpressions;
    using ExcelDataReader;
    using Mono.Data.Sqlite;

    public enum OleDbType { VarChar }

    public static class OleDbSchemaGuid
    {
        public static readonly Guid Tables = new Guid("b38ad3fc-7483-4a7b-ab98-64b14681b994");
    }

    public class OleDbConnection
    {
        internal SqliteConnection Database;
        internal DataSet Workbook;

        public OleDbConnection() { }
        public OleDbConnection(string connectionString) { ConnectionString = connectionString; }

        public string ConnectionString { get; set; }

        public void Open()
        {
            var props = new DbConnectionStringBuilder { ConnectionString = ConnectionString };
            var source = Convert.ToString(props["Data Source"]).Replace('\\', Path.DirectorySeparatorChar);
            object ext;
            if (props.TryGetValue("Extended Properties", out ext) && Convert.ToString(ext).StartsWith("Excel"))
            {
                Workbook = ReadWorkbook(source);
                return;
            }
            var sql = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Path.GetFileNameWithoutExtension(source) + ".sql");
            var isNew = !File.Exists(source) && File.Exists(sql);
            Database = new SqliteConnection("Data Source=" + source);
            Database.Open();
            if (isNew)
                using (var cmd = new SqliteCommand(File.ReadAllText(sql), Database)) cmd.ExecuteNonQuery();
        }

        public void Close()
        {
            Database?.Dispose();
            Database = null;
            Workbook = null;
        }

        // The workbook's sheets, TABLE_NAME being the third column as in OLE DB's schema rowset.
        public DataTable GetOleDbSchemaTable(Guid schema, object[] restrictions)
        {
            var t = new DataTable("Tables");
            foreach (var c in new[] { "TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE" }) t.Columns.Add(c);
            // Both arguments are ignored, so any GUID lists the workbook's sheets, whereas
            // OleDbConnection answers with the schema rowset the GUID names, filtered by the
            // restrictions.
            foreach (DataTable sheet in Workbook.Tables) t.Rows.Add(null, null, sheet.TableName, "TABLE");
            return t;
        }

        static DataSet ReadWorkbook(string file)
        {
            var ds = new DataSet();
            using (var s = File.Open(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            using (var r = ExcelReaderFactory.CreateReader(s))
                do
                {
                    var rows = new List<object[]>();
                    while (r.Read())
                    {
                        var v = new object[r.FieldCount];
                        r.GetValues(v);
                        rows.Add(v.Select(x => x ?? DBNull.Value).ToArray());
                    }
                    var t = ds.Tables.Add(r.Name + "$");
                    if (rows.Count == 0) continue;
                    for (int i = 0; i < rows[0].Length; i++)
                    {
                        // A column whose values are all of one type keeps it; any other becomes text.
                        var types = rows.Skip(1).Select(x => x[i]).Where(x => x != DBNull.Value).Select(x => x.GetType()).Distinct().ToList();
                        var name = Convert.ToString(rows[0][i]);
                        t.Columns.Add(name == "" || t.Columns.Contains(name) ? "F" + (i + 1) : name, types.Count == 1 ? types[0] : typeof(string));
                    }
                    foreach (var x in rows.Skip(1))
                        t.Rows.Add(x.Select((v, i) => v == DBNull.Value || t.Columns[i].DataType != typeof(string) ? v : Convert.ToString(v)).ToArray());
                } while (r.NextResult());
            return ds;
        }
    }

    public class OleDbParameter
    {
        public string ParameterName { get; set; }
        public object Value { get; set; }
    }

    public class OleDbParameterCollection : List<OleDbParameter>
    {
        /// <summary>
        /// oleDbType and size are dropped here, whereas the OleDbParameterCollection method of this
        /// signature sets them on the new parameter.
        /// </summary>
        public OleDbParameter Add(string parameterName, OleDbType oleDbType, int size)
        {
            var p = new OleDbParameter { ParameterName = parameterName };
            Add(p);
            return p;
        }
    }

    public class OleDbCommand
    {
        public OleDbConnection Connection { get; set; }
        public string CommandText { get; set; }
        public CommandType CommandType { get; set; }
        public OleDbParameterCollection Parameters { get; } = new OleDbParameterCollection();

        public int ExecuteNonQuery()
        {
            using (var c = ToSqlite()) return c.ExecuteNonQuery();
        }

        public OleDbDataReader ExecuteReader() { return new OleDbDataReader(Query()); }

        public void Dispose() { }

        // On a workbook only "select * from [<sheet>$]" is understood.
        internal DataTable Query()
        {
            if (Connection.Workbook != null)
                return Connection.Workbook.Tables[Regex.Match(CommandText, @"from\s+\[?([^\]]+)\]?\s*$", RegexOptions.IgnoreCase).Groups[1].Value].Copy();
            var t = new DataTable();
            using (var c = ToSqlite())
            using (var da = new SqliteDataAdapter(c)) da.Fill(t);
            return t;
        }

        SqliteCommand ToSqlite()
        {
            var c = new SqliteCommand(CommandText, Connection.Database);
            foreach (var p in Parameters) c.Parameters.Add(new SqliteParameter(p.ParameterName, p.Value));
            return c;
        }
    }

    public class OleDbDataReader
    {
        readonly DataTableReader rows;
        /// <summary>
        /// The whole result is read into a DataTable before the first Read, unlike OleDbDataReader,
        /// which fetches rows as it is read.
        /// </summary>
        internal OleDbDataReader(DataTable t) { rows = t.CreateDataReader(); }
        public bool Read() { return rows.Read(); }
    }

    public class OleDbDataAdapter
    {
        public OleDbDataAdapter() { }
        public OleDbDataAdapter(string selectCommandText, OleDbConnection selectConnection)
        {
            SelectCommand = new OleDbCommand { CommandText = selectCommandText, Connection = selectConnection };
        }

        public OleDbCommand SelectCommand { get; set; }

        public int Fill(DataSet dataSet) { return Fill(dataSet, "Table"); }

        public int Fill(DataSet dataSet, string srcTable)
        {
            var t = SelectCommand.Query();
            t.TableName = srcTable;
            // A DataSet that already holds a table of this name makes Tables.Add throw here,
            // whereas DbDataAdapter.Fill appends the rows to that table.
            dataSet.Tables.Add(t);
            return t.Rows.Count;
        }

        public void Dispose() { }
    }
}
