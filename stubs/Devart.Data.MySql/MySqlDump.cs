// Replacement for the dotConnect for MySQL dump class, written from its caller (201 MySqlManager:
// database backups, read back by MySqlScript). It writes an SQL script: for each table its
// CREATE statement from SHOW CREATE TABLE (views likewise, without rows, after the tables), then its rows as INSERT
// statements, with DROP, LOCK and USE statements where the caller asks for them. Reading goes through
// MySqlConnector on the caller's connection.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Text;
using Inner = MySqlConnector;

namespace Devart.Data.MySql
{
    /// <summary>Kinds of objects to dump. This replacement dumps tables and views whatever the value.</summary>
    [Flags]
    public enum MySqlDumpObjects
    {
        None = 0
    }

    public class MySqlDump : IDisposable
    {
        // Rows are sent in INSERT statements of about this many characters.
        private const int MaxInsertLength = 1 << 20;

        private readonly MySqlConnection _connection;

        public MySqlDump(MySqlConnection connection)
        {
            _connection = connection;
        }

        public MySqlDumpObjects ObjectTypes { get; set; }
        public bool IncludeDrop { get; set; } = true;
        public bool IncludeLock { get; set; } = true;
        public bool IncludeUse { get; set; } = true;

        /// <summary>The tables to dump, separated by ";"; empty means every table.</summary>
        public string Tables { get; set; }

        public void Backup(Stream stream)
        {
            Inner.MySqlConnection connection = _connection.InnerConnection;
            var writer = new StreamWriter(stream, new UTF8Encoding(false), 65536);
            writer.NewLine = "\n";
            writer.WriteLine("SET NAMES utf8mb4;");
            writer.WriteLine("SET FOREIGN_KEY_CHECKS=0;");
            if (IncludeUse && !string.IsNullOrEmpty(connection.Database))
                writer.WriteLine("USE {0};", Quote(connection.Database));

            // Views come after all tables, since they may read tables that sort after them.
            var views = new List<string>();
            foreach (string table in TableNames(connection))
            {
                string create;
                bool isView;
                using (var command = new Inner.MySqlCommand("SHOW CREATE TABLE " + Quote(table), connection, _connection.ActiveTransaction))
                using (var reader = command.ExecuteReader())
                {
                    reader.Read();
                    isView = reader.GetName(1).IndexOf("View", StringComparison.OrdinalIgnoreCase) >= 0;
                    create = reader.GetString(1);
                }
                string drop = IncludeDrop ? string.Format("DROP {0} IF EXISTS {1};\n", isView ? "VIEW" : "TABLE", Quote(table)) : "";
                if (isView)
                {
                    views.Add(drop + create + ";");
                    continue;
                }
                writer.WriteLine();
                writer.Write(drop);
                writer.WriteLine(create + ";");
                WriteRows(writer, connection, table);
            }
            foreach (string view in views)
            {
                writer.WriteLine();
                writer.WriteLine(view);
            }

            writer.WriteLine();
            writer.WriteLine("SET FOREIGN_KEY_CHECKS=1;");
            writer.Flush();
        }

        private IEnumerable<string> TableNames(Inner.MySqlConnection connection)
        {
            if (!string.IsNullOrEmpty(Tables))
                return Tables.Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries);

            var names = new List<string>();
            using (var command = new Inner.MySqlCommand("SHOW TABLES", connection, _connection.ActiveTransaction))
            using (var reader = command.ExecuteReader())
            {
                while (reader.Read()) names.Add(reader.GetString(0));
            }
            return names;
        }

        private void WriteRows(TextWriter writer, Inner.MySqlConnection connection, string table)
        {
            if (IncludeLock) writer.WriteLine("LOCK TABLES {0} WRITE;", Quote(table));
            using (var command = new Inner.MySqlCommand("SELECT * FROM " + Quote(table), connection, _connection.ActiveTransaction))
            using (var reader = command.ExecuteReader())
            {
                var statement = new StringBuilder();
                while (reader.Read())
                {
                    statement.Append(statement.Length == 0 ? "INSERT INTO " + Quote(table) + " VALUES (" : ",(");
                    for (int i = 0; i < reader.FieldCount; i++)
                    {
                        if (i > 0) statement.Append(',');
                        statement.Append(Literal(reader.GetValue(i)));
                    }
                    statement.Append(')');
                    if (statement.Length >= MaxInsertLength)
                    {
                        writer.WriteLine(statement.Append(';').ToString());
                        statement.Clear();
                    }
                }
                if (statement.Length > 0) writer.WriteLine(statement.Append(';').ToString());
            }
            if (IncludeLock) writer.WriteLine("UNLOCK TABLES;");
        }

        private static string Quote(string name) => "`" + name.Replace("`", "``") + "`";

        private static string Literal(object value)
        {
            switch (value)
            {
                case null:
                case DBNull _:
                    return "NULL";
                case bool b:
                    return b ? "1" : "0";
                case byte[] bytes:
                    return bytes.Length == 0 ? "''" : "0x" + BitConverter.ToString(bytes).Replace("-", "");
                case DateTime date:
                    return "'" + date.ToString(date.Ticks % TimeSpan.TicksPerSecond == 0 ? "yyyy-MM-dd HH:mm:ss" : "yyyy-MM-dd HH:mm:ss.ffffff", CultureInfo.InvariantCulture) + "'";
                case TimeSpan time:
                    return "'" + (time < TimeSpan.Zero ? "-" : "") + string.Format(CultureInfo.InvariantCulture, "{0}:{1:00}:{2:00}", (int)Math.Abs(time.TotalHours), Math.Abs(time.Minutes), Math.Abs(time.Seconds)) + "'";
                case double d:
                    return d.ToString("R", CultureInfo.InvariantCulture);
                case float f:
                    return f.ToString("R", CultureInfo.InvariantCulture);
                case IConvertible number when !(value is string) && !(value is char):
                    return number.ToString(CultureInfo.InvariantCulture);
                default:
                    return "'" + Escape(Convert.ToString(value, CultureInfo.InvariantCulture)) + "'";
            }
        }

        private static string Escape(string text)
        {
            var result = new StringBuilder(text.Length + 8);
            foreach (char c in text)
            {
                switch (c)
                {
                    case '\\': result.Append("\\\\"); break;
                    case '\'': result.Append("\\'"); break;
                    case '\0': result.Append("\\0"); break;
                    case '\n': result.Append("\\n"); break;
                    case '\r': result.Append("\\r"); break;
                    case '\x1a': result.Append("\\Z"); break;
                    default: result.Append(c); break;
                }
            }
            return result.ToString();
        }

        public void Dispose()
        {
        }
    }
}
