using Microsoft.VisualBasic.ApplicationServices;

namespace WelbeVan.My
{
    /// <summary>
    /// The extension's own application facts, named as Visual Basic's My.Application.
    /// </summary>
    internal static class MyProject
    {
        internal static class Application
        {
            /// <summary>
            /// The extension assembly (DirectoryPath is its folder, where TelmeTo.exe sits beside it).
            /// </summary>
            internal static AssemblyInfo Info { get; } = new AssemblyInfo(typeof(MyProject).Assembly);
        }
    }
}
