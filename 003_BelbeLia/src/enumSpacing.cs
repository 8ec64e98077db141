/*
 * Spacing modes numbered 0 to 2, with automatic at 0 and by-unit at 2.
 */
namespace BelbeLia
{
    using System.Diagnostics.CodeAnalysis;
    using System.Security;

    public enum enumSpacing
    {
        /// <summary>自动</summary>
        dbAuto = 0,
        dbDivide = 1,
        /// <summary>按单位</summary>
        dbByUnit = 2
    }
}
