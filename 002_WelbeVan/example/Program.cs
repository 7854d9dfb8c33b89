using System;
using System.Windows.Forms;

namespace WelbeVanExample
{
    /// <summary>
    /// Does Explorer's part for the WelbeVan menu: the paths on the command line are the
    /// selection; the menu's item is clicked as the user would click it.
    /// Usage: WelbeVanExample.exe FOLDER [FOLDER...]
    /// </summary>
    internal static class Program
    {
        [STAThread]
        private static int Main(string[] args)
        {
            var extension = new WelbeVan.WelbeVan { SelectedItemPaths = args };
            if (!extension.QueryCanShowMenu())
            {
                Console.WriteLine("No menu for this selection.");
                return 1;
            }
            ContextMenuStrip menu = extension.QueryCreateMenu();
            var item = (ToolStripMenuItem)menu.Items[0];
            Console.WriteLine("Clicking \"" + item.Text + "\"");
            item.PerformClick();
            return 0;
        }
    }
}
