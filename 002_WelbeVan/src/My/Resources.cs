using System.Drawing;

namespace WelbeVan.My.Resources
{
    /// <summary>
    /// The extension's own images.
    /// </summary>
    internal static class Resources
    {
        /// <summary>
        /// The menu item's logo: a blank 16x16 placeholder.
        /// </summary>
        internal static Bitmap Logo16 => new Bitmap(16, 16);
    }
}
