/*
 * Link update modes numbered 0 to 3: no link, automatic, manual, and notify-driven updates.
 */
namespace BelbeLia
{
    using System.Diagnostics.CodeAnalysis;
    using System.Security;

    public enum enumLinkMode
    {
        /// <summary>无连接</summary>
        db_None = 0,
        /// <summary>自动更新</summary>
        db_Automatic = 1,
        /// <summary>手动更新</summary>
        db_Manual = 2,
        /// <summary>通知更新</summary>
        db_Notify = 3
    }
}
