// Stand-in for AxSHDocVw.AxWebBrowser, the ActiveX web browser wrapper: Mono's AxHost cannot host
// the ActiveX control, so this control holds a System.Windows.Forms.WebBrowser and sends it the
// pages and files it is asked to show.
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace AxSHDocVw
{
    public class AxWebBrowser : Control, ISupportInitialize
    {
        private readonly WebBrowser browser;

        public AxWebBrowser()
        {
            this.browser = new WebBrowser();
            this.browser.Dock = DockStyle.Fill;
            this.Controls.Add(this.browser);
        }

        /// <summary>The designer's saved ActiveX state; the managed browser keeps none.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public AxHost.State OcxState { get; set; }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public ContainerControl ContainingControl { get; set; }

        /// <summary>
        /// Shows the page at URL: an http(s) address, a file URL or a local file path.
        /// </summary>
        public virtual void Navigate2(ref object URL)
        {
            string target = Convert.ToString(URL);
            Uri uri;
            if (!Uri.TryCreate(target, UriKind.Absolute, out uri))
            {
                uri = new Uri(System.IO.Path.GetFullPath(target));
            }
            this.browser.Navigate(uri);
        }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }
    }
}
