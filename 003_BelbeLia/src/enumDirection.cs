/*
 * Orientation flag: 0 lays the control out horizontally and 1 vertically.
 */
namespace BelbeLia
{
    using System.Diagnostics.CodeAnalysis;
    using System.Security;

    public enum enumDirection
    {
        /// <summary>水平</summary>
        dbHorizonal = 0,
        /// <summary>垂直</summary>
        dbVertical = 1
    }
}
