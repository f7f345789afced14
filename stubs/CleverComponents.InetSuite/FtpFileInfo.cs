// Stand-in for CleverComponents InetSuite (not served here): FtpFileInfo, one entry of an FTP
// directory listing. The server formats entries with it, the 223 FTP file provider parses LIST
// lines with it. Own code, written from those callers.
using System;
using System.Globalization;
using System.Text.RegularExpressions;

namespace CleverComponents.InetSuite
{
    public class FtpFileInfo
    {
        private static readonly Regex UnixLine = new Regex(
            @"^(?<perm>[\-dlbcps][\-rwxsStT]{9})\S*\s+\d+\s+\S+\s+\S+\s+(?<size>\d+)\s+(?<month>[A-Za-z]{3})\s+(?<day>\d{1,2})\s+(?<timeyear>\d{1,2}:\d{2}|\d{4})\s(?<name>.+)$");

        private static readonly Regex DosLine = new Regex(
            @"^(?<date>\d{2}-\d{2}-\d{2,4})\s+(?<time>\d{1,2}:\d{2}\s*[AaPp][Mm])\s+(?<dir><DIR>|\d+)\s+(?<name>.+)$");

        public string FileName { get; set; }
        public bool IsDirectory { get; set; }
        public long Size { get; set; }
        public bool IsReadOnly { get; set; }
        public DateTime ModifiedDate { get; set; }

        /// <summary>Reads one LIST line in Unix or DOS style; anything else is taken as a bare name.</summary>
        public void Parse(string line)
        {
            line = line.TrimEnd('\r', '\n');
            Match m = UnixLine.Match(line);
            if (m.Success)
            {
                string perm = m.Groups["perm"].Value;
                IsDirectory = perm[0] == 'd';
                IsReadOnly = perm[2] != 'w';
                Size = long.Parse(m.Groups["size"].Value, CultureInfo.InvariantCulture);
                FileName = m.Groups["name"].Value;
                if (perm[0] == 'l' && FileName.Contains(" -> "))
                    FileName = FileName.Substring(0, FileName.IndexOf(" -> ", StringComparison.Ordinal));

                string timeYear = m.Groups["timeyear"].Value;
                string text = m.Groups["month"].Value + " " + m.Groups["day"].Value + " " + (timeYear.Contains(":") ? DateTime.Now.Year + " " + timeYear : timeYear + " 00:00");
                DateTime date = DateTime.ParseExact(text, "MMM d yyyy H:mm", CultureInfo.InvariantCulture);
                // A time instead of a year means within the last half year.
                if (timeYear.Contains(":") && date > DateTime.Now.AddDays(1))
                    date = date.AddYears(-1);
                ModifiedDate = date;
                return;
            }

            m = DosLine.Match(line);
            if (m.Success)
            {
                IsDirectory = m.Groups["dir"].Value == "<DIR>";
                Size = IsDirectory ? 0 : long.Parse(m.Groups["dir"].Value, CultureInfo.InvariantCulture);
                FileName = m.Groups["name"].Value;
                ModifiedDate = DateTime.ParseExact(m.Groups["date"].Value + " " + m.Groups["time"].Value.Replace(" ", string.Empty),
                    new[] { "MM-dd-yy h:mmtt", "MM-dd-yyyy h:mmtt" }, CultureInfo.InvariantCulture, DateTimeStyles.None);
                return;
            }

            FileName = line.Trim();
        }

        /// <summary>The LIST line for this entry, without the line end.</summary>
        internal string Format(DirListingStyle style)
        {
            if (style == DirListingStyle.DosStyle)
            {
                return ModifiedDate.ToString("MM-dd-yy  hh:mmtt", CultureInfo.InvariantCulture) + " " +
                       (IsDirectory ? "      <DIR>         " : Size.ToString(CultureInfo.InvariantCulture).PadLeft(20)) + " " + FileName;
            }

            string perm = (IsDirectory ? "d" : "-") + (IsReadOnly ? "r-x" : "rwx") + "r-xr-x";
            string date = Math.Abs((DateTime.Now - ModifiedDate).TotalDays) < 180
                ? ModifiedDate.ToString("MMM dd HH:mm", CultureInfo.InvariantCulture)
                : ModifiedDate.ToString("MMM dd  yyyy", CultureInfo.InvariantCulture);
            return perm + " 1 owner group " + Size.ToString(CultureInfo.InvariantCulture).PadLeft(13) + " " + date + " " + FileName;
        }
    }
}
