/*
 * Pointer drawing styles, with fixed integers: thin line (0), 3D (1), or none (2).
 */
namespace BelbeLia
{
    using System.Diagnostics.CodeAnalysis;
    using System.Security;

    public enum enumPointerStyle
    {
        /// <summary>细线</summary>
        dbThin = 0,
        /// <summary>3D</summary>
        db3D = 1,
        /// <summary>无</summary>
        dbNoneStyle = 2
    }
}
