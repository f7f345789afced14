// Missing classes of part 217 (declared nowhere in the source): the virtual folders, virtual files
// and folder listing FtpSession uses, written from its calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.IO;

namespace Weldatia.Net
{
    /// <summary>
    /// A folder as a session sees it: a virtual path ("/", "/games/a") mapped to a real directory.
    /// Its FullName is the real directory.
    /// </summary>
    public class VirtualFolder : FileSystemInfo, ICloneable
    {
        private readonly string _virtualPath;
        private readonly VirtualFiles _virtualFiles;

        public VirtualFolder(string virtualPath, string realPath)
            : this(virtualPath, realPath, null)
        {
        }

        /// <summary>Creates the folder and takes over the virtual files of <paramref name="source"/>.</summary>
        public VirtualFolder(string virtualPath, string realPath, VirtualFolder source)
        {
            _virtualPath = virtualPath;
            FullPath = realPath;
            OriginalPath = realPath;
            _virtualFiles = source != null ? source.VirtualFiles : new VirtualFiles();
        }

        public string VirtualPath
        {
            get { return _virtualPath; }
        }

        public string RealPath
        {
            get { return FullPath; }
        }

        /// <summary>The last segment of the virtual path; empty for the root.</summary>
        public override string Name
        {
            get { return _virtualPath == null ? null : _virtualPath.Substring(_virtualPath.LastIndexOf('/') + 1); }
        }

        /// <summary>The virtual path of the folder that holds this one.</summary>
        internal string ParentPath
        {
            get
            {
                int i = _virtualPath.LastIndexOf('/');
                return i <= 0 ? "/" : _virtualPath.Substring(0, i);
            }
        }

        public override bool Exists
        {
            get { return Directory.Exists(RealPath); }
        }

        public override void Delete()
        {
            Directory.Delete(RealPath);
        }

        /// <summary>Files shown in this folder under another name than their real one.</summary>
        public VirtualFiles VirtualFiles
        {
            get { return _virtualFiles; }
        }

        public object Clone()
        {
            VirtualFolder copy = new VirtualFolder(_virtualPath, RealPath);
            foreach (VirtualFile file in _virtualFiles)
                copy.VirtualFiles.Add(file);
            return copy;
        }
    }

    /// <summary>The virtual folders a session adds to the real directory tree.</summary>
    public class VirtualFolders : List<VirtualFolder>, ICloneable
    {
        public object Clone()
        {
            VirtualFolders copy = new VirtualFolders();
            foreach (VirtualFolder folder in this)
                copy.Add((VirtualFolder)folder.Clone());
            return copy;
        }
    }

    /// <summary>A file listed under <see cref="Name"/> whose content is at <see cref="FullName"/>.</summary>
    public class VirtualFile
    {
        public VirtualFile(string name, string fullName)
        {
            Name = name;
            FullName = fullName;
        }

        public string Name { get; private set; }

        public string FullName { get; private set; }
    }

    /// <summary>Virtual files by name; the indexer gives null for an unknown name.</summary>
    public class VirtualFiles : List<VirtualFile>
    {
        public VirtualFile this[string name]
        {
            get { return Find(f => f.Name.Equals(name, StringComparison.InvariantCultureIgnoreCase)); }
        }
    }

    /// <summary>Lists folders for a session and formats listing lines.</summary>
    internal static class FileSystemLister
    {
        public static ArrayList GetEntries(VirtualFolder folder, VirtualFolders virtualFolders)
        {
            return GetEntries(folder, virtualFolders, string.Empty);
        }

        /// <summary>
        /// The entries of the folder's real directory that match <paramref name="pattern"/>, then
        /// the virtual folders whose parent is this folder.
        /// </summary>
        public static ArrayList GetEntries(VirtualFolder folder, VirtualFolders virtualFolders, string pattern)
        {
            if (string.IsNullOrEmpty(pattern))
                pattern = "*";

            ArrayList entries = new ArrayList();
            DirectoryInfo dir = new DirectoryInfo(folder.RealPath);
            if (dir.Exists)
                entries.AddRange(dir.GetFileSystemInfos(pattern));

            foreach (VirtualFolder vf in virtualFolders)
            {
                if (vf.ParentPath == folder.VirtualPath && (pattern == "*" || vf.Name.Equals(pattern, StringComparison.InvariantCultureIgnoreCase)))
                    entries.Add(vf);
            }

            return entries;
        }

        /// <summary>A Unix-style listing line for one entry, ending in CRLF.</summary>
        public static string FormatEntry(FileSystemInfo item)
        {
            bool isDir = item is DirectoryInfo || item is VirtualFolder;
            long size = item is FileInfo ? ((FileInfo)item).Length : 0;
            DateTime written = item.LastWriteTime;
            string date = written.Year == DateTime.Now.Year
                ? written.ToString("MMM dd HH:mm", CultureInfo.InvariantCulture)
                : written.ToString("MMM dd  yyyy", CultureInfo.InvariantCulture);
            return string.Format(CultureInfo.InvariantCulture, "{0} 1 owner group {1,13} {2} {3}\r\n",
                isDir ? "drwxr-xr-x" : "-rw-r--r--", size, date, item.Name);
        }
    }
}
