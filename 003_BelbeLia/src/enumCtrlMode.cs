/*
 * Selects whether the control acts as an indicator (0) or a controller (1).
 */
namespace BelbeLia
{
    using System.Diagnostics.CodeAnalysis;
    using System.Security;

    public enum enumCtrlMode
    {
        /// <summary>指示器</summary>
        dbIndicator = 0,
        /// <summary>控制器</summary>
        dbControl = 1
    }
}
