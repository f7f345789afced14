using System.Diagnostics;
using SolneZa.Helper.Quotas;

namespace Weldatia.Net
{
    /// <summary>
    /// Owner and quota look-ups of the session's file commands (the quota classes are SolneZa.Helper's).
    /// </summary>
    internal static class Misc
    {
        /// <summary>The name of the Linux user that owns the path.</summary>
        internal static string getLnUser(string path)
        {
            var info = new ProcessStartInfo("stat", "-c %U \"" + path + "\"") { UseShellExecute = false, RedirectStandardOutput = true };
            using (var stat = Process.Start(info))
            {
                string owner = stat.StandardOutput.ReadToEnd().Trim();
                stat.WaitForExit();
                return owner;
            }
        }

        /// <summary>The owner of the path on Windows as { domain, user }.</summary>
        internal static string[] getWinMpAndDrive(string path)
        {
            string owner = System.IO.File.GetAccessControl(path).GetOwner(typeof(System.Security.Principal.NTAccount)).Value;
            int slash = owner.IndexOf('\\');
            return slash < 0 ? new[] { string.Empty, owner } : new[] { owner.Substring(0, slash), owner.Substring(slash + 1) };
        }

        /// <summary>The quota of the user that owns the file, on the file's mount point.</summary>
        internal static QuotaInfo getLnFileQuota(string filePath)
        {
            return LinuxCuota.getQuota(LinuxCuota.getMountPoint(filePath), getLnUser(filePath));
        }

        internal static QuotaInfo getLnQuota(string path, bool ofParent)
        {
            if (ofParent) path = System.IO.Path.GetDirectoryName(path);
            return getLnFileQuota(path);
        }

        /// <summary>New files and folders on Windows keep the permissions they inherit.</summary>
        internal static void prepareWinPath(string path)
        {
        }
    }
}
