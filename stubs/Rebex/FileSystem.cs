// Plain stand-in for the Rebex virtual file system (see FileServer.cs): providers, nodes and the
// notifier whose events 213 ServiceSftp.vb handles. It keeps the mounts and node contexts that the
// caller sets; with no SFTP server behind it, no file operation runs and no event is raised.
using System;
using System.Collections.Generic;
using System.IO;

namespace Rebex.IO.FileSystem
{
    public enum FileSystemType
    {
        ReadOnly,
        ReadWrite
    }

    public enum NodeContentAccess
    {
        Read,
        Write,
        ReadWrite
    }

    public class NodePath
    {
        public NodePath(string path)
        {
            StringPath = path;
        }

        public string StringPath { get; }
    }

    public class NodeBase
    {
        public NodeBase(NodePath path, NodeBase parent, bool isDirectory)
        {
            Path = path;
            Parent = parent;
            IsDirectory = isDirectory;
        }

        public NodePath Path { get; }
        public NodeBase Parent { get; }
        public bool IsDirectory { get; }
        public bool IsFile => !IsDirectory;
        public object Context { get; set; }
    }

    public class NodeContentParameters
    {
        public NodeContentAccess AccessType { get; set; }
    }

    public class NodeContent
    {
        private NodeContent(Stream stream, NodeContentAccess access)
        {
            Stream = stream;
            Access = access;
        }

        public Stream Stream { get; }
        public NodeContentAccess Access { get; }

        public static NodeContent CreateImmediateWriteContent(Stream stream) => new NodeContent(stream, NodeContentAccess.Write);

        public static NodeContent CreateReadOnlyContent(Stream stream) => new NodeContent(stream, NodeContentAccess.Read);
    }

    public abstract class FileSystemProvider
    {
        public NodeBase Root { get; } = new NodeBase(new NodePath("/"), null, true);
    }

    public class LocalFileSystemProvider : FileSystemProvider
    {
        private readonly FileSystemNotifier _notifier = new FileSystemNotifier();

        public LocalFileSystemProvider(string rootPath, FileSystemType type)
        {
            RootPath = rootPath;
            Type = type;
        }

        public string RootPath { get; }
        public FileSystemType Type { get; }

        public FileSystemNotifier GetFileSystemNotifier() => _notifier;
    }

    public class MountCapableFileSystemProvider : FileSystemProvider
    {
        private readonly Dictionary<string, FileSystemProvider> _mounts = new Dictionary<string, FileSystemProvider>();

        public IDictionary<string, FileSystemProvider> Mounts => _mounts;

        public void Mount(string path, FileSystemProvider provider)
        {
            lock (_mounts) _mounts[path] = provider;
        }
    }

    public class FileSystemNotifier
    {
        public event EventHandler<Notifications.PreviewSingleNodeOperationEventArgs> GetChildrenPreview;
        public event EventHandler<Notifications.GetChildrenEventArgs> GetChildrenCompleted;
        public event EventHandler<Notifications.PreviewSingleNodeOperationEventArgs> DeletePreview;
        public event EventHandler<Notifications.SingleNodeOperationEventArgs> DeleteCompleted;
        public event EventHandler<Notifications.PreviewSingleNodeOperationEventArgs> CreatePreview;
        public event EventHandler<Notifications.SingleNodeOperationEventArgs> CreateCompleted;
        public event EventHandler<Notifications.PreviewRenameEventArgs> RenamePreview;
        public event EventHandler<Notifications.RenameCompletedEventArgs> RenameCompleted;
        public event EventHandler<Notifications.PreviewCopyMoveEventArgs> MovePreview;
        public event EventHandler<Notifications.CopyMoveCompletedEventArgs> MoveCompleted;
        public event EventHandler<Notifications.PreviewCopyMoveEventArgs> CopyPreview;
        public event EventHandler<Notifications.CopyMoveCompletedEventArgs> CopyCompleted;
        public event EventHandler<Notifications.PreviewSaveContentEventArgs> SaveContentPreview;
        public event EventHandler<Notifications.SingleNodeOperationEventArgs> SaveContentCompleted;
        public event EventHandler<Notifications.GetContentEventArgs> GetContentCompleted;
        public event EventHandler<Notifications.GetContentEventArgs> GetContentSurrogate;
    }
}

namespace Rebex.IO.FileSystem.Notifications
{
    public class PreviewSingleNodeOperationEventArgs : EventArgs
    {
        public NodeBase Node { get; set; }
    }

    public class SingleNodeOperationEventArgs : EventArgs
    {
        public NodeBase ResultNode { get; set; }
    }

    public class GetChildrenEventArgs : EventArgs
    {
        public NodeBase Node { get; set; }
        public IEnumerable<NodeBase> ResultChildren { get; set; }
    }

    public class GetContentEventArgs : EventArgs
    {
        public NodeBase Node { get; set; }
        public NodeContentParameters ContentParameters { get; set; } = new NodeContentParameters();
        public NodeContent ResultContent { get; set; }
        public bool Handled { get; private set; }

        public void MarkAsHandled()
        {
            Handled = true;
        }
    }

    public class PreviewRenameEventArgs : EventArgs
    {
        public NodeBase Node { get; set; }
        public string NewName { get; set; }
    }

    public class RenameCompletedEventArgs : EventArgs
    {
        public NodeBase ResultNode { get; set; }
        public NodeBase OriginalNode { get; set; }
    }

    public class PreviewCopyMoveEventArgs : EventArgs
    {
        public NodeBase Node { get; set; }
        public NodeBase NewParent { get; set; }
    }

    public class CopyMoveCompletedEventArgs : EventArgs
    {
        public NodeBase ResultNode { get; set; }
        public NodeBase OldNode { get; set; }
    }

    public class PreviewSaveContentEventArgs : EventArgs
    {
        public NodeBase Node { get; set; }
    }
}
