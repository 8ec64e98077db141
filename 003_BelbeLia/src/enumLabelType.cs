/*
 * Chooses whether a label shows a name (0) or a value (1).
 */
namespace BelbeLia
{
    using System.Diagnostics.CodeAnalysis;
    using System.Security;

    public enum enumLabelType
    {
        /// <summary>名称</summary>
        dbName = 0,
        /// <summary>值</summary>
        dbValue = 1
    }
}
