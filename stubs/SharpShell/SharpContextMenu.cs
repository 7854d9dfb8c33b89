// Stands in for SharpShell's SharpShell.SharpContextMenu.SharpContextMenu.
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace SharpShell.SharpContextMenu
{
    /// <summary>
    /// The base of a context-menu extension. The host (Explorer) hands in the selected paths,
    /// asks <see cref="CanShowMenu"/>, and when that is true shows the menu from
    /// <see cref="CreateMenu"/>.
    /// </summary>
    public abstract class SharpContextMenu
    {
        /// <summary>
        /// The paths of the items the user selected; set by the host before it asks for the menu.
        /// </summary>
        public IEnumerable<string> SelectedItemPaths { get; set; } = Enumerable.Empty<string>();

        /// <summary>
        /// Whether the extension has a menu for the current selection.
        /// </summary>
        protected abstract bool CanShowMenu();

        /// <summary>
        /// The menu the host shows for the current selection.
        /// </summary>
        protected abstract ContextMenuStrip CreateMenu();

        /// <summary>
        /// The host's way to <see cref="CanShowMenu"/> (Explorer's goes through COM).
        /// </summary>
        public bool QueryCanShowMenu() => CanShowMenu();

        /// <summary>
        /// The host's way to <see cref="CreateMenu"/> (Explorer's goes through COM).
        /// </summary>
        public ContextMenuStrip QueryCreateMenu() => CreateMenu();
    }
}
