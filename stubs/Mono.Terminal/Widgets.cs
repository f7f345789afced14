// Replacement for the mono-curses widget library (namespace Mono.Terminal), written from its callers in
// 237 (ServiceConsole.vb, ServiceListProvider.vb). Each widget hands its work on to a Terminal.Gui 1.x
// view: Container is a Toplevel, Frame a FrameView, Label, Button and ListView the Terminal.Gui ones;
// a list's rows are drawn by the caller's IListProvider. Positions are as the callers give them: a
// child of a Frame counts from the frame's border, as in mono-curses.
using System;
using System.Collections;
using System.Linq;
using Gui = Terminal.Gui;

namespace Mono.Terminal
{
    public abstract class Widget
    {
        private int _x, _y, _w, _h;

        protected Widget(int x, int y, int w, int h)
        {
            _x = x; _y = y; _w = w; _h = h;
        }

        internal abstract Gui.View View { get; }

        // Frames draw their border inside their area: their children are moved in by one.
        internal int Offset => Container is Frame ? 1 : 0;

        public Container Container { get; internal set; }

        public int x { get => _x; set { _x = value; Place(); } }
        public int y { get => _y; set { _y = value; Place(); } }
        public int w { get => _w; set { _w = value; Place(); } }
        public int h { get => _h; set { _h = value; Place(); } }

        // Terminal.Gui cannot lay out a frame narrower than its border: frames are at least 2 by 2.
        internal virtual int MinSize => 0;

        // Views keep absolute positions, set as a whole.
        internal void Place()
        {
            View.Frame = new Gui.Rect(_x - Offset, _y - Offset, Math.Max(MinSize, _w), Math.Max(MinSize, _h));
        }

        public virtual void Redraw() => View.SetNeedsDisplay();
    }

    public class Container : Widget
    {
        private readonly Gui.View _view;

        public Container(int x, int y, int w, int h) : this(x, y, w, h, new Gui.Toplevel(new Gui.Rect(x, y, Math.Max(0, w), Math.Max(0, h))))
        {
            Gui.Application.Resized += args => SizeChangedEvent?.Invoke(this, EventArgs.Empty);
            // Terminal.Gui redraws a frame whose child changed without redrawing the widgets placed
            // over it (the callers put a label on a frame's border): those that are not containers
            // are drawn again last.
            _view.DrawContentComplete += area =>
            {
                foreach (Gui.View sub in _view.Subviews.Where(v => !(v is Gui.FrameView)).ToList())
                    sub.Redraw(sub.Bounds);
            };
        }

        internal Container(int x, int y, int w, int h, Gui.View view) : base(x, y, w, h)
        {
            _view = view;
        }

        internal override Gui.View View => _view;

        public event EventHandler SizeChangedEvent;

        /// <summary>Setting it to False ends Application.Run for this container.</summary>
        public bool Running
        {
            get => (_view as Gui.Toplevel)?.Running ?? false;
            set
            {
                // Handed to the main loop, which also wakes it when this is set from another thread.
                if (!value && _view is Gui.Toplevel top) Gui.Application.MainLoop.Invoke(() => Gui.Application.RequestStop(top));
            }
        }

        public void Add(Widget child)
        {
            child.Container = this;
            child.Place();
            _view.Add(child.View);
        }

        public override void Redraw()
        {
            _view.SetNeedsDisplay();
            foreach (Gui.View sub in _view.Subviews) sub.SetNeedsDisplay();
        }
    }

    public class Frame : Container
    {
        public Frame(int x, int y, int w, int h, string title)
            : base(x, y, w, h, new Gui.FrameView(new Gui.Rect(x, y, Math.Max(2, w), Math.Max(2, h)), title))
        {
        }

        internal override int MinSize => 2;
    }

    public class Label : Widget
    {
        private readonly Gui.Label _label;

        public Label(int x, int y, string text) : base(x, y, (text ?? "").Length, 1)
        {
            _label = new Gui.Label(x, y, text ?? "");
        }

        internal override Gui.View View => _label;

        public string Text
        {
            get => _label.Text.ToString();
            set
            {
                _label.Text = value ?? "";
                w = (value ?? "").Length;
                _label.SetNeedsDisplay();
            }
        }
    }

    public class Button : Widget
    {
        private readonly Gui.Button _button;

        // A button shows as "[ text ]".
        public Button(int x, int y, string text) : base(x, y, (text ?? "").Length + 4, 1)
        {
            _button = new Gui.Button(x, y, text ?? "");
            _button.Clicked += () => Clicked?.Invoke(this, EventArgs.Empty);
        }

        internal override Gui.View View => _button;

        public event EventHandler Clicked;
    }

    public interface IListProvider
    {
        int Items { get; }
        bool AllowMark { get; }
        bool IsMarked(int item);
        void Render(int line, int col, int width, int item);
        bool ProcessKey(int key);
        void SelectedChanged();
        void SetListView(ListView target);
    }

    public class ListView : Widget
    {
        private readonly ProviderList _list;
        private readonly IListProvider _provider;

        public ListView(int x, int y, int w, int h, IListProvider provider) : base(x, y, w, h)
        {
            _provider = provider;
            _list = new ProviderList(new Gui.Rect(x, y, Math.Max(0, w), Math.Max(0, h)), provider);
            _list.SelectedItemChanged += args => _provider.SelectedChanged();
            provider.SetListView(this);
        }

        internal override Gui.View View => _list;

        /// <summary>The selected row, or -1 when the list is empty.</summary>
        public int Selected => _provider.Items == 0 ? -1 : Math.Min(_list.SelectedItem, _provider.Items - 1);

        /// <summary>Redraws the rows after the provider's items changed.</summary>
        public void ProviderChanged()
        {
            if (_provider.Items > 0 && _list.SelectedItem >= _provider.Items) _list.SelectedItem = _provider.Items - 1;
            _list.SetNeedsDisplay();
        }

        private sealed class ProviderList : Gui.ListView
        {
            private readonly IListProvider _provider;

            public ProviderList(Gui.Rect frame, IListProvider provider) : base(frame, new ProviderSource(provider))
            {
                _provider = provider;
                AllowsMarking = provider.AllowMark;
            }

            public override bool ProcessKey(Gui.KeyEvent kb) => _provider.ProcessKey((int)kb.Key) || base.ProcessKey(kb);
        }

        // The rows as Terminal.Gui sees them; each row is drawn by the provider at the cursor.
        private sealed class ProviderSource : Gui.IListDataSource
        {
            private readonly IListProvider _provider;

            public ProviderSource(IListProvider provider)
            {
                _provider = provider;
            }

            public int Count => _provider.Items;
            public int Length => 0;
            public bool IsMarked(int item) => _provider.IsMarked(item);
            public void SetMark(int item, bool value) { }
            public IList ToList() => Enumerable.Range(0, _provider.Items).ToList();

            public void Render(Gui.ListView container, Gui.ConsoleDriver driver, bool selected, int item, int col, int line, int width, int start = 0)
            {
                container.Move(col, line);
                _provider.Render(line, col, width, item);
            }
        }
    }

    public static class Application
    {
        public static void Init(bool disableMouse)
        {
            Gui.Application.Init();
        }

        public static int Cols => Gui.Application.Driver.Cols;
        public static int Lines => Gui.Application.Driver.Rows;

        /// <summary>Runs the container until its Running is set to False, then restores the terminal.</summary>
        public static void Run(Container container)
        {
            Gui.Application.Run((Gui.Toplevel)container.View);
            Gui.Application.Shutdown();
        }

        public static void Refresh() => Gui.Application.Refresh();

        public static void Error(string caption, string text) => Gui.MessageBox.ErrorQuery(caption, text, "Ok");

        public static void Info(string caption, string text) => Gui.MessageBox.Query(caption, text, "Ok");
    }
}

namespace Unix.Terminal
{
    /// <summary>Writes at the cursor through Terminal.Gui's driver, clipped to the view being drawn.</summary>
    public static class Curses
    {
        public static int addstr(string format, params object[] args)
        {
            string text = args == null || args.Length == 0 ? format : string.Format(format, args);
            Gui.Application.Driver.AddStr(text ?? "");
            return 0;
        }
    }
}
