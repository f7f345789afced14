// Replacement for the dotConnect for MySQL script runner, written from its caller (201 MySqlManager:
// import, script files). It reads the whole script and hands it on to MySql.Data's MySqlScript, which
// splits it into statements (DELIMITER lines included) and runs them on the connection.
using System;
using System.IO;
using System.Text;
using Inner = MySql.Data.MySqlClient;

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

        public int Execute()
        {
            string text;
            using (var reader = new StreamReader(_stream, Encoding.UTF8, true, 4096, leaveOpen: true))
                text = reader.ReadToEnd();
            if (text.Trim().Length == 0) return 0;
            try
            {
                return new Inner.MySqlScript(_connection.InnerConnection, text).Execute();
            }
            catch (Inner.MySqlException ex)
            {
                throw new MySqlException(ex, _connection.InnerConnection);
            }
        }

        public void Dispose()
        {
        }
    }
}
