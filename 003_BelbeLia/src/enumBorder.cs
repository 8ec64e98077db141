/*
 * Five border styles numbered 0 to 4: none, flat, inset, raised and standard.
 */
namespace BelbeLia
{
    using System.Diagnostics.CodeAnalysis;
    using System.Security;

    public enum enumBorder
    {
        /// <summary>无边框</summary>
        dbNone = 0,
        /// <summary>平面</summary>
        dbFlat = 1,
        /// <summary>内凹</summary>
        dbInset = 2,
        /// <summary>凸起</summary>
        dbRaised = 3,
        /// <summary>标准</summary>
        dbStandard = 4
    }
}
