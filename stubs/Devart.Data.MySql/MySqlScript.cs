// Replacement for the dotConnect for MySQL script runner, written from its caller (201 MySqlManager:
// import, script files). It reads the whole script, splits it into statements at the delimiter (";"
// unless a DELIMITER line sets another), outside quotes and comments, and runs them one by one on the
// connection through MySqlConnector.
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using Inner = MySqlConnector;

namespace Devart.Data.MySql
{
    public class MySqlScript : IDisposable
    {
        private readonly Stream _stream;
        private readonly MySqlConnection _connection;

        public MySqlScript(Stream stream, MySqlConnection connection)
        {
            _stream = stream;
            _connection = connection;
        }

        /// <summary>Runs every statement and returns how many ran.</summary>
        public int Execute()
        {
            string text;
            using (var reader = new StreamReader(_stream, Encoding.UTF8, true, 4096, leaveOpen: true))
                text = reader.ReadToEnd();
            int count = 0;
            foreach (string statement in Split(text))
            {
                using (var command = new Inner.MySqlCommand(statement, _connection.InnerConnection))
                {
                    command.CommandTimeout = 0;
                    command.Transaction = _connection.ActiveTransaction;
                    try
                    {
                        command.ExecuteNonQuery();
                    }
                    catch (Inner.MySqlException ex)
                    {
                        throw new MySqlException(ex, _connection.InnerConnection);
                    }
                }
                count++;
            }
            return count;
        }

        internal static List<string> Split(string text)
        {
            var statements = new List<string>();
            var current = new StringBuilder();
            bool blank = true;
            string delimiter = ";";
            int i = 0;
            while (i < text.Length)
            {
                // A DELIMITER line, at the start of a statement, sets the delimiter.
                if (blank && IsWord(text, i, "DELIMITER"))
                {
                    int end = text.IndexOf('\n', i);
                    if (end < 0) end = text.Length;
                    delimiter = text.Substring(i + 9, end - i - 9).Trim();
                    current.Clear();
                    i = end + 1;
                    continue;
                }
                char c = text[i];
                if (c == '\'' || c == '"' || c == '`')
                {
                    int end = i + 1;
                    while (end < text.Length && text[end] != c)
                        end += text[end] == '\\' && c != '`' ? 2 : 1;
                    end = Math.Min(end + 1, text.Length);
                    current.Append(text, i, end - i);
                    i = end;
                }
                else if (c == '#' || (c == '-' && i + 2 < text.Length && text[i + 1] == '-' && char.IsWhiteSpace(text[i + 2])))
                {
                    int end = text.IndexOf('\n', i);
                    i = end < 0 ? text.Length : end + 1;
                    current.Append('\n');
                    continue;
                }
                else if (c == '/' && i + 1 < text.Length && text[i + 1] == '*' && (i + 2 >= text.Length || text[i + 2] != '!'))
                {
                    int end = text.IndexOf("*/", i + 2, StringComparison.Ordinal);
                    i = end < 0 ? text.Length : end + 2;
                    current.Append(' ');
                    continue;
                }
                else if (string.CompareOrdinal(text, i, delimiter, 0, delimiter.Length) == 0)
                {
                    Add(statements, current);
                    blank = true;
                    i += delimiter.Length;
                    continue;
                }
                else
                {
                    current.Append(c);
                    i++;
                }
                if (!char.IsWhiteSpace(c)) blank = false;
            }
            Add(statements, current);
            return statements;
        }

        private static bool IsWord(string text, int index, string word)
        {
            return string.Compare(text, index, word, 0, word.Length, StringComparison.OrdinalIgnoreCase) == 0
                   && index + word.Length < text.Length && char.IsWhiteSpace(text[index + word.Length]);
        }

        private static void Add(List<string> statements, StringBuilder current)
        {
            string statement = current.ToString().Trim();
            if (statement.Length > 0) statements.Add(statement);
            current.Clear();
        }

        public void Dispose()
        {
        }
    }
}
