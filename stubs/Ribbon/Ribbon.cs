// Stand-in for the Office-style ribbon control library (namespace System.Windows.Forms: Ribbon, RibbonTab,
// RibbonPanel, RibbonButton, RibbonSeparator, RibbonOrbMenuItem, RibbonOrbOptionButton, RibbonForm, Theme ...),
// which no package source here serves. Only the members the FIMAN screens call. The Ribbon is a plain control
// docked at the top: the tab captions, the active tab's panels with their buttons (image and text), and a
// click on a button raises its Click event. Captions and panels wrap into further rows at the control's right
// edge (the control grows to hold them), so every button stays within the window. The orb (when visible)
// opens a menu of the orb's items.
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;

namespace System.Windows.Forms
{
    using Point = System.Drawing.Point;

    public enum RibbonTheme { Blue, Silver, Black, Green, Purple, JellyBelly, Halloween, Blue_2010, Orange, Scenic, Brown }

    public enum RibbonOrbStyle { Office_2007, Office_2010, Office_2013 }

    public enum RibbonElementSizeMode { None, DropDown, Overflow, Compact, Medium, Large }

    public enum RibbonArrowDirection { Up, Down, Right, Left }

    /// <summary>The ribbon's colour scheme for the whole library.</summary>
    public static class Theme
    {
        public static RibbonTheme ThemeColor { get; set; }
    }

    /// <summary>A form that holds a ribbon.</summary>
    public class RibbonForm : Form
    {
    }

    /// <summary>A list that tells its owner when it changes, so the ribbon is drawn anew.</summary>
    public class RibbonCollection<T> : Collection<T> where T : RibbonElement
    {
        private readonly RibbonElement _owner;
        private readonly Ribbon _ribbon;

        internal RibbonCollection(RibbonElement owner) { _owner = owner; }
        internal RibbonCollection(Ribbon ribbon) { _ribbon = ribbon; }

        public void AddRange(IEnumerable<T> items) { foreach (T item in items) Add(item); }

        protected override void InsertItem(int index, T item)
        {
            item.Parent = _owner; item.Root = _ribbon;
            base.InsertItem(index, item);
            item.Refresh();
        }
    }

    /// <summary>What tabs, panels and items share: a text, images, visibility and a Click event.</summary>
    public abstract class RibbonElement : Component
    {
        private string _text = "";
        private bool _visible = true, _enabled = true;
        private Image _image, _smallImage;
        internal RibbonElement Parent;
        internal Ribbon Root;

        public Ribbon Owner => Root ?? Parent?.Owner;
        public string Text { get => _text; set { _text = value ?? ""; Refresh(); } }
        public Image Image { get => _image; set { _image = value; Refresh(); } }
        public Image SmallImage { get => _smallImage; set { _smallImage = value; Refresh(); } }
        public bool Visible { get => _visible; set { _visible = value; Refresh(); } }
        public bool Enabled { get => _enabled; set { _enabled = value; Refresh(); } }
        public string ToolTip { get; set; }
        public string ToolTipTitle { get; set; }
        public object Tag { get; set; }

        public event EventHandler Click;

        public void PerformClick() { if (Enabled) OnClick(EventArgs.Empty); }

        protected virtual void OnClick(EventArgs e) { Click?.Invoke(this, e); }

        internal void Refresh() { Owner?.Invalidate(); }
    }

    public class RibbonTab : RibbonElement
    {
        public RibbonTab() { Panels = new RibbonCollection<RibbonPanel>(this); }
        public RibbonTab(string text) : this() { Text = text; }
        public RibbonCollection<RibbonPanel> Panels { get; }
    }

    public class RibbonPanel : RibbonElement
    {
        public RibbonPanel() { Items = new RibbonCollection<RibbonItem>(this); }
        public RibbonPanel(string text) : this() { Text = text; }
        public RibbonCollection<RibbonItem> Items { get; }
        public bool ButtonMoreEnabled { get; set; } = true;
        public bool ButtonMoreVisible { get; set; } = true;
    }

    public abstract class RibbonItem : RibbonElement
    {
        public enum RibbonItemTextAlignment { Left, Center, Right, MiddleOrBottom }

        public RibbonElementSizeMode MaxSizeMode { get; set; }
        public RibbonElementSizeMode MinSizeMode { get; set; }
        public RibbonItemTextAlignment TextAlignment { get; set; }
        public bool Checked { get; set; }
    }

    public class RibbonButton : RibbonItem
    {
        public RibbonButton() { }
        public RibbonButton(string text) { Text = text; }
        public RibbonArrowDirection DropDownArrowDirection { get; set; }
    }

    public class RibbonSeparator : RibbonItem
    {
    }

    public class RibbonOrbMenuItem : RibbonButton
    {
    }

    public class RibbonOrbOptionButton : RibbonButton
    {
    }

    /// <summary>The drop-down part of the ribbon (not shown on its own here).</summary>
    public class RibbonPopup : Control
    {
        public int BorderRoundness { get; set; }
    }

    /// <summary>The orb's menu: its items are offered in a context menu when the orb is clicked.</summary>
    public class RibbonOrbDropDown : RibbonPopup
    {
        internal RibbonOrbDropDown(Ribbon ribbon)
        {
            MenuItems = new RibbonCollection<RibbonItem>(ribbon);
            OptionItems = new RibbonCollection<RibbonItem>(ribbon);
        }
        public RibbonCollection<RibbonItem> MenuItems { get; }
        public RibbonCollection<RibbonItem> OptionItems { get; }
    }

    public class RibbonQuickAccessToolbar
    {
        internal RibbonQuickAccessToolbar(Ribbon ribbon) { Items = new RibbonCollection<RibbonItem>(ribbon); }
        public RibbonCollection<RibbonItem> Items { get; }
        public bool Visible { get; set; } = true;
        public bool DropDownButtonVisible { get; set; } = true;
    }

    public class Ribbon : Control
    {
        private const int TabRowHeight = 24, PanelTextHeight = 18, ImageSize = 32, ItemLineHeight = 84;
        private RibbonTab _activeTab;
        private int _givenHeight = 130;
        private bool _growing;
        private readonly List<KeyValuePair<Rectangle, object>> _hits = new List<KeyValuePair<Rectangle, object>>();
        private readonly ToolTip _toolTip = new ToolTip();
        private object _toolTipFor;

        public Ribbon()
        {
            Dock = DockStyle.Top;
            Height = 130;
            DoubleBuffered = true;
            ResizeRedraw = true;
            Tabs = new RibbonCollection<RibbonTab>(this);
            OrbDropDown = new RibbonOrbDropDown(this);
            QuickAcessToolbar = new RibbonQuickAccessToolbar(this);
        }

        public RibbonCollection<RibbonTab> Tabs { get; }
        public RibbonOrbDropDown OrbDropDown { get; }
        public RibbonQuickAccessToolbar QuickAcessToolbar { get; }
        public Image OrbImage { get; set; }
        public RibbonOrbStyle OrbStyle { get; set; }
        public string OrbText { get; set; }
        public bool OrbVisible { get; set; } = true;
        public bool CaptionBarVisible { get; set; } = true;
        public bool Minimized { get; set; }
        public Font RibbonTabFont { get; set; }
        public Padding TabsMargin { get; set; }
        public RibbonTheme ThemeColor { get; set; }

        /// <summary>The tab whose panels are shown: the one set, else the first visible tab.</summary>
        public RibbonTab ActiveTab
        {
            get
            {
                if (_activeTab != null && _activeTab.Visible && Tabs.Contains(_activeTab)) return _activeTab;
                foreach (RibbonTab tab in Tabs) if (tab.Visible) return tab;
                return null;
            }
            set { _activeTab = value; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Graphics g = e.Graphics;
            _hits.Clear();
            g.FillRectangle(SystemBrushes.Control, ClientRectangle);
            Font tabFont = RibbonTabFont ?? Font;
            var at = new Point(4, 0);
            if (OrbVisible)
                DrawCaption(g, OrbText ?? "", OrbDropDown, ref at, true, tabFont);
            RibbonTab active = ActiveTab;
            foreach (RibbonTab tab in Tabs)
                if (tab.Visible) DrawCaption(g, tab.Text, tab, ref at, tab == active, tabFont);
            if (QuickAcessToolbar.Visible)
                foreach (RibbonItem item in QuickAcessToolbar.Items)
                    if (item.Visible) { at.X += 8; DrawCaption(g, item.Text, item, ref at, false, Font); }
            int top = at.Y + TabRowHeight;
            g.DrawLine(SystemPens.ControlDark, 0, top, Width, top);
            top += 2;
            if (active == null || Minimized) { SetHeight(top); return; }
            // Each panel's items go in lines no wider than the control, the panels in rows that wrap at its right edge.
            var panels = new List<Laid>();
            var rowLines = new List<int> { 0 };
            int x = 2;
            foreach (RibbonPanel panel in active.Panels)
            {
                if (!panel.Visible) continue;
                var laid = new Laid { Panel = panel };
                int lineWidth = 0;
                foreach (RibbonItem item in panel.Items)
                {
                    if (!item.Visible) continue;
                    int w = ItemWidth(g, item);
                    if (lineWidth > 0 && lineWidth + w > Width - 12) { laid.Lines.Add(new List<RibbonItem>()); lineWidth = 0; }
                    laid.Lines[laid.Lines.Count - 1].Add(item);
                    lineWidth += w;
                    laid.Width = Math.Max(laid.Width, lineWidth + 3);
                }
                laid.Width = Math.Max(laid.Width, TextWidth(g, panel.Text, Font) + 8);
                if (x > 2 && x + laid.Width > Width - 2) { rowLines.Add(0); x = 2; }
                laid.Row = rowLines.Count - 1;
                rowLines[laid.Row] = Math.Max(rowLines[laid.Row], laid.Lines.Count);
                panels.Add(laid);
                x += laid.Width + 4;
            }
            int lines = 0;
            foreach (int n in rowLines) lines += n;
            SetHeight(top + lines * ItemLineHeight + rowLines.Count * (PanelTextHeight + 2));
            // a ribbon set taller than it needs shares the height out among its lines
            int lineHeight = Math.Max(ItemLineHeight, (Height - top - rowLines.Count * (PanelTextHeight + 2)) / Math.Max(1, lines));
            int row = 0;
            x = 2;
            foreach (Laid laid in panels)
            {
                if (laid.Row != row) { top += rowLines[row] * lineHeight + PanelTextHeight + 2; row = laid.Row; x = 2; }
                int lineTop = top;
                foreach (List<RibbonItem> line in laid.Lines)
                {
                    int ix = x + 3;
                    foreach (RibbonItem item in line) ix = DrawItem(g, item, laid.Panel.Enabled, ix, lineTop, lineTop + lineHeight);
                    lineTop += lineHeight;
                }
                int bottom = top + rowLines[row] * lineHeight + PanelTextHeight;
                var box = new Rectangle(x, top, laid.Width, bottom - top);
                _hits.Add(new KeyValuePair<Rectangle, object>(box, laid.Panel));
                TextRenderer.DrawText(g, laid.Panel.Text, Font, new Rectangle(x, bottom - PanelTextHeight, laid.Width, PanelTextHeight),
                    SystemColors.GrayText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
                g.DrawRectangle(SystemPens.ControlDark, box);
                x += laid.Width + 4;
            }
        }

        /// <summary>A panel as laid out: its items in lines, its width and the row it stands in.</summary>
        private class Laid
        {
            public RibbonPanel Panel;
            public readonly List<List<RibbonItem>> Lines = new List<List<RibbonItem>> { new List<RibbonItem>() };
            public int Width, Row;
        }

        /// <summary>Grows the control to the height its rows need, or back to the height it was given.</summary>
        private void SetHeight(int needed)
        {
            int height = Math.Max(_givenHeight, needed);
            if (height == Height) return;
            _growing = true;
            Height = height;
            _growing = false;
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            if (!_growing) _givenHeight = Height;
            base.OnSizeChanged(e);
        }

        private void DrawCaption(Graphics g, string text, object owner, ref Point at, bool active, Font font)
        {
            int width = TextWidth(g, text, font) + 16;
            if (at.X > 4 && at.X + width > Width) at = new Point(4, at.Y + TabRowHeight);
            var r = new Rectangle(at.X, at.Y + 2, width, TabRowHeight - 2);
            if (active) g.FillRectangle(SystemBrushes.Window, r);
            TextRenderer.DrawText(g, text, font, r, SystemColors.ControlText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
            _hits.Add(new KeyValuePair<Rectangle, object>(r, owner));
            at.X += width;
        }

        private int ItemWidth(Graphics g, RibbonItem item) =>
            item is RibbonSeparator ? 6 : Math.Max(ImageSize + 8, TextWidth(g, item.Text, Font) + 8) + 2;

        private int DrawItem(Graphics g, RibbonItem item, bool panelEnabled, int x, int top, int bottom)
        {
            if (item is RibbonSeparator)
            {
                g.DrawLine(SystemPens.ControlDark, x + 2, top + 4, x + 2, bottom - 4);
                return x + 6;
            }
            int width = ItemWidth(g, item) - 2;
            var r = new Rectangle(x, top + 2, width, bottom - top - 4);
            Image image = item.Image ?? item.SmallImage;
            if (image != null) g.DrawImage(image, x + (width - ImageSize) / 2, top + 4, ImageSize, ImageSize);
            Color color = item.Enabled && panelEnabled ? SystemColors.ControlText : SystemColors.GrayText;
            TextRenderer.DrawText(g, item.Text, Font, new Rectangle(x, top + ImageSize + 6, width, bottom - top - ImageSize - 6), color,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.Top | TextFormatFlags.WordBreak);
            if (item.Enabled && panelEnabled) _hits.Insert(0, new KeyValuePair<Rectangle, object>(r, item));
            return x + width + 2;
        }

        private static int TextWidth(Graphics g, string text, Font font) =>
            string.IsNullOrEmpty(text) ? 0 : TextRenderer.MeasureText(g, text, font).Width;

        private object HitTest(Point p)
        {
            foreach (KeyValuePair<Rectangle, object> hit in _hits)
                if (hit.Key.Contains(p)) return hit.Value;
            return null;
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            object hit = HitTest(e.Location);
            if (hit is RibbonTab tab) ActiveTab = tab;
            else if (hit is RibbonElement element) element.PerformClick();
            else if (hit == OrbDropDown) ShowOrbMenu();
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            object hit = HitTest(e.Location);
            if (hit == _toolTipFor) return;
            _toolTipFor = hit;
            var element = hit as RibbonElement;
            _toolTip.SetToolTip(this, element?.ToolTip ?? element?.ToolTipTitle);
        }

        private void ShowOrbMenu()
        {
            var menu = new ContextMenuStrip();
            foreach (RibbonItem item in OrbDropDown.MenuItems)
                if (item.Visible) menu.Items.Add(item.Text, item.SmallImage, (s, a) => item.PerformClick());
            if (OrbDropDown.OptionItems.Count > 0) menu.Items.Add(new ToolStripSeparator());
            foreach (RibbonItem item in OrbDropDown.OptionItems)
                if (item.Visible) menu.Items.Add(item.Text, item.SmallImage, (s, a) => item.PerformClick());
            menu.Show(this, new Point(4, TabRowHeight));
        }
    }
}
