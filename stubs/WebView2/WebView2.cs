// Stand-in for Microsoft.Web.WebView2.WinForms.WebView2 (the Edge browser control). No browser engine can be had
// here, so this control loads nothing from any host: it keeps the address it is sent to and its history, and
// shows that address as text. Only the members the FIMAN screens call.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Microsoft.Web.WebView2.WinForms
{
    /// <summary>Settings for creating the browser engine (the screens only set it to Nothing).</summary>
    public class CoreWebView2CreationProperties
    {
    }

    public class WebView2 : Control, ISupportInitialize
    {
        private readonly List<Uri> _history = new List<Uri>();
        private Uri _source;

        public bool AllowExternalDrop { get; set; }
        public CoreWebView2CreationProperties CreationProperties { get; set; }
        public Color DefaultBackgroundColor { get => BackColor; set => BackColor = value; }
        public double ZoomFactor { get; set; } = 1.0;
        public bool CanGoBack => _history.Count > 0;

        /// <summary>The page shown; setting it goes there and keeps the former page for GoBack.</summary>
        public Uri Source
        {
            get => _source;
            set
            {
                if (value == null) throw new ArgumentNullException(nameof(value));
                if (_source != null) _history.Add(_source);
                _source = value;
                Invalidate();
            }
        }

        public void GoBack()
        {
            if (!CanGoBack) return;
            _source = _history[_history.Count - 1];
            _history.RemoveAt(_history.Count - 1);
            Invalidate();
        }

        public void BeginInit() { }

        public void EndInit() { }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            TextRenderer.DrawText(e.Graphics, _source?.ToString() ?? "", Font, ClientRectangle, ForeColor,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak);
        }
    }
}
