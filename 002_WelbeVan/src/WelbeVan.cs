/*
 * Adds one item to the Windows Explorer context menu for any selection of files or folders. Each
 * time the menu is requested, CanShowMenu rebuilds it through UpdateMenu and CreateMenu, which
 * record the cursor position and the distinct selected paths in fields. What a click does depends
 * on whether a process named TelmeTo, or its vshost variant, is running. If neither is running,
 * the click offers to start TelmeTo.exe elevated from the application's directory. Otherwise it
 * writes the recorded position and paths to a command file under local application data.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.FileIO;
using SharpShell.Attributes;
using SharpShell.SharpContextMenu;

namespace WelbeVan
{
    /// <summary>
    /// SharpShell registers the class as a COM server for every file and folder type.
    /// </summary>
    [ComVisible(true)]
    [COMServerAssociation(AssociationType.AllFilesAndFolders)]
    public class WelbeVan : SharpContextMenu
    {
        private ContextMenuStrip menu;
        private ToolStripMenuItem MainMenu;
        /// <summary>
        /// Captured when the menu is built, not when the item is clicked, and later written out by
        /// _OpenMenu.
        /// </summary>
        private Point MousePos;
        private List<string> _List;
        /// <summary>
        /// False while a rebuild is in progress and set true only after CreateMenu finishes without
        /// an exception.
        /// </summary>
        private bool _IsCreated;

        public WelbeVan()
        {
            menu = new ContextMenuStrip();
            _List = new List<string>();
            _IsCreated = false;
        }

        protected override bool CanShowMenu()
        {
            // An empty selection shows no menu; any other selection rebuilds the menu on every
            // request.
            if (base.SelectedItemPaths.Count() < 1)
                return false;
            UpdateMenu();
            return true;
        }

        private void UpdateMenu()
        {
            try
            {
                _IsCreated = false;
                // The previous item is disposed before CreateMenu replaces it.
                MainMenu?.Dispose();
                menu = CreateMenu();
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: " + "4114" + "\r\n" + ex.Message);
            }
        }

        protected override ContextMenuStrip CreateMenu()
        {
            MousePos = Control.MousePosition;
            int lastIndex = base.SelectedItemPaths.Count() - 1;
            // The list is rebuilt from this selection; a path is not added a second time.
            _List.Clear();
            // For three selected paths, lastIndex is 2, so indices 0 to 2 are checked and
            // duplicates skipped.
            for (int i = 0; i <= lastIndex; ++i)
            {
                if (!_List.Contains(base.SelectedItemPaths.ElementAtOrDefault(i)))
                    _List.Add(base.SelectedItemPaths.ElementAtOrDefault(i));
            }
            try
            {
                if (menu == null)
                    menu = new ContextMenuStrip();
                if (MainMenu != null)
                    MainMenu.DropDownItems.Clear();
                menu.Items.Clear();
                MainMenu = new ToolStripMenuItem
                {
                    Text = "TelvaLin Folder Icon Pro",
                    Image = My.Resources.Resources.Logo16
                };
                try
                {
                    // The non-short-circuit & means both process lookups always run; the click
                    // opens the agent only when both counts are zero.
                    if (Process.GetProcessesByName("TelmeTo").Count() == 0 &
                        Process.GetProcessesByName("TelmeTo.vshost").Count() == 0)
                    {
                        if (menu == null)
                        {
                            MainMenu = new ToolStripMenuItem
                            {
                                Text = "Folder Icon Pro v3.0",
                                Image = My.Resources.Resources.Logo16
                            };
                        }

                        // MainMenu is a new item on each build, so it carries exactly one click
                        // handler.
                        MainMenu.Click += _OpenAgent;
                    }
                    else
                    {
                        if (menu == null)
                        {
                            MainMenu = new ToolStripMenuItem
                            {
                                Text = "Folder Icon Pro v3.0",
                                Image = My.Resources.Resources.Logo16
                            };
                        }

                        MainMenu.Click += _OpenMenu;
                    }
                }
                catch (Exception ex)
                {
                    MessageBox.Show("136" + "\r\n" + ex.Message);
                }

                // Clearing again ensures MainMenu is the menu's only item.
                menu.Items.Clear();
                menu.Items.Add(MainMenu);
                _IsCreated = true;
                return menu;
            }
            catch (Exception ex)
            {
                MessageBox.Show("45" + "\r\n" + ex.Message);
                // On failure, null is returned in place of a menu.
                return null;
            }
        }

        private void _OpenAgent(object sender, EventArgs e)
        {
            string Message = "Do you want to open the TelvaLin Folder Icon - Icon Changer?";
            if (MessageBox.Show(Message, "TelvaLin Folder Icon Pro", MessageBoxButtons.YesNo) != DialogResult.Yes) return;
            Process process = new Process();
            var startInfo = process.StartInfo;
            startInfo.FileName = System.IO.Path.Combine(My.MyProject.Application.Info.DirectoryPath, "TelmeTo.exe");
            startInfo.WorkingDirectory = My.MyProject.Application.Info.DirectoryPath;
            // The runas verb asks Windows to start the program with elevated rights.
            startInfo.Verb = "runas";
            process.Start();
            process.Dispose();
        }

        public void _OpenMenu(object sender, EventArgs e)
        {
            try
            {
                string path = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + @"\TelvaLin (Brightleaf Studio)\TelmeTo\Command.mst_cmd";
                // For a cursor at (100, 200) and paths A and B, the content is "100;200", then A,
                // then B, separated by CRLF.
                string content = MousePos.X + ";" + MousePos.Y + "\r\n" + string.Join("\r\n", _List.ToArray());
                // Any existing command file is deleted permanently, so each click writes a fresh
                // file.
                if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(path))
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(path, UIOption.OnlyErrorDialogs, RecycleOption.DeletePermanently);
                Microsoft.VisualBasic.FileIO.FileSystem.WriteAllText(path, content, false);
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, "Unable to change the Icon");
            }
        }
    }
}
