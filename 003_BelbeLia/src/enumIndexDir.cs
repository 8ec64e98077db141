/*
 * Indexing origin: 0 counts from the right or bottom, 1 from the left or top.
 */
namespace BelbeLia
{
    using System.Diagnostics.CodeAnalysis;
    using System.Security;

    public enum enumIndexDir
    {
        /// <summary>从右（底部）开始</summary>
        dbFromRightBootom = 0,
        /// <summary>从左（顶部）开始</summary>
        dbFromLeftTop = 1
    }
}
