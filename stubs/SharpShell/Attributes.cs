// Stands in for SharpShell's SharpShell.Attributes.COMServerAssociationAttribute and AssociationType.
using System;

namespace SharpShell.Attributes
{
    /// <summary>
    /// The kinds of shell item a server is registered for.
    /// </summary>
    public enum AssociationType
    {
        AllFilesAndFolders
    }

    /// <summary>
    /// Names the shell items a COM server (such as a context menu) is registered for.
    /// </summary>
    [AttributeUsage(AttributeTargets.Class)]
    public sealed class COMServerAssociationAttribute : Attribute
    {
        public COMServerAssociationAttribute(AssociationType associationType)
        {
        }
    }
}
