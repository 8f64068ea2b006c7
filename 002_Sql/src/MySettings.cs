/*
 * Gives module-style static access to the shared Settings.Default instance.
 */
using System.Diagnostics;
using Sydadex.Sql;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

[DebuggerNonUserCode]
[StandardModule]
[HideModuleName]
internal sealed class MySettings
{
    internal static Settings GetSettings()
    {
        return Settings.Default;
    }
}
