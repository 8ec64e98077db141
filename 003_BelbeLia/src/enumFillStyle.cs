/*
 * Fill modes numbered 0 to 4. Values 3 and 4 fill depending on whether Value is greater or less
 * than a threshold.
 */
namespace BelbeLia
{
    using System.Diagnostics.CodeAnalysis;
    using System.Security;

    public enum enumFillStyle
    {
        /// <summary>全空</summary>
        dbNoneFill = 0,
        /// <summary>到最大值</summary>
        dbFillToMaximum = 1,
        /// <summary>到最小值</summary>
        dbFillToMinimum = 2,
        /// <summary>当Value大于某个值时</summary>
        dbFillToValueGreater = 3,
        /// <summary>当Value小于某个值时</summary>
        dbFillToValueLess = 4
    }
}
