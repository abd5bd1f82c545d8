// Stand-in for the CommandBarManager control (System.Windows.Forms.CommandBarManager), written
// from how 003's R2ChartPanel.Designer.vb uses it: docked at the top with height 0, showing nothing.
namespace System.Windows.Forms
{
    public class CommandBarManager : Control
    {
    }
}
