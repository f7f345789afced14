// Missing classes of part 217 (declared nowhere in the source): FtpServer's session list and the
// command-line reader FtpSession uses, written from their callers.
using System.Collections.Generic;
using System.Text;

namespace Weldatia.Net
{
    /// <summary>The sessions an <see cref="FtpServer"/> has accepted.</summary>
    public class FtpSessions : List<FtpSession>
    {
    }

    /// <summary>Collects received command text and hands it out one line at a time.</summary>
    internal class CmdBuilder
    {
        private readonly StringBuilder _text = new StringBuilder();

        public void Append(string text)
        {
            _text.Append(text);
        }

        /// <summary>Returns the next complete line without its line end, or null while none is complete.</summary>
        public string GetLine()
        {
            string text = _text.ToString();
            int end = text.IndexOf('\n');
            if (end < 0)
                return null;

            _text.Remove(0, end + 1);
            return text.Substring(0, end).TrimEnd('\r');
        }
    }
}
