// Stand-ins for the Internet Explorer ActiveX control (AxSHDocVw.AxWebBrowser) and its automation
// object (SHDocVw.InternetExplorer), a browser that can't be had here. They render no page: each
// keeps the address it was sent to and shows it as text.
namespace AxSHDocVw
{
    using System.ComponentModel;
    using System.Windows.Forms;

    public class AxWebBrowser : Label, ISupportInitialize
    {
        public AxWebBrowser()
        {
            UseMnemonic = false;
        }

        public AxHost.State OcxState { get; set; }
        public bool Silent { get; set; }
        public string LocationURL { get; private set; }

        public void Navigate(string URL)
        {
            LocationURL = URL;
            Text = URL;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace SHDocVw
{
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    [ProgId("InternetExplorer.Application")]
    public class InternetExplorer
    {
        private readonly Form window = new Form { Text = "Internet Explorer" };
        private readonly Label page = new Label { Dock = DockStyle.Fill, UseMnemonic = false };

        public InternetExplorer()
        {
            window.Controls.Add(page);
        }

        public string LocationURL { get; private set; }
        public int ToolBar { get; set; }
        public int Width { get { return window.Width; } set { window.Width = value; } }
        public int Height { get { return window.Height; } set { window.Height = value; } }
        public bool Visible { get { return window.Visible; } set { window.Visible = value; } }

        public void Navigate2(object URL)
        {
            LocationURL = (string)URL;
            page.Text = LocationURL;
            window.Text = LocationURL + " - Internet Explorer";
        }
    }
}
