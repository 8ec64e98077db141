/*
 * Background mode with fixed integers: 0 is transparent and 1 is opaque.
 */
namespace BelbeLia
{
    using System.Diagnostics.CodeAnalysis;
    using System.Security;

    public enum enumBackStyle
    {
        /// <summary>透明</summary>
        Transparent = 0,
        /// <summary>不透明</summary>
        Opaque = 1
    }
}
