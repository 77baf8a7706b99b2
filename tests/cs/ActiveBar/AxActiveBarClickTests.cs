using System.Linq;
using System.Windows.Forms;
using NUnit.Framework;

namespace CSharp.Tests.ActiveBar
{
    /// <summary>
    /// The toolbars of the move/copy and print dialogs: a tool clicked on the bar reaches the
    /// AxActiveBar wrapper's ClickEvent with that tool, as the dialogs' handlers read it.
    /// </summary>
    [TestFixture]
    public class AxActiveBarClickTests
    {
        [Test]
        public void ClickOnToolRaisesClickEventWithThatTool()
        {
            using (var form = new Form())
            {
                var panel = new Panel { Dock = DockStyle.Fill };
                form.Controls.Add(panel);
                var bar = new AxActiveBarLibrary.AxActiveBar();
                ((System.ComponentModel.ISupportInitialize)bar).BeginInit();
                bar.ContainingControl = form;
                bar.OcxState = new global::ActiveBar.ActiveBarState("Band Tree Top\nTool toolExpandAll Expand All\nTool toolCollapseAll Collapse All");
                panel.Controls.Add(bar);
                ((System.ComponentModel.ISupportInitialize)bar).EndInit();
                string clicked = null;
                bar.ClickEvent += (sender, e) => clicked = e.tool.Name;
                form.Show();

                var strip = panel.Controls.OfType<ToolStrip>().Single();
                strip.Items["toolCollapseAll"].PerformClick();

                Assert.AreEqual("toolCollapseAll", clicked);
            }
        }
    }
}
