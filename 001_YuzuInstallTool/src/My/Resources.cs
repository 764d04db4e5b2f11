namespace Yuzu_Install_Tool.My.Resources
{
    /// <summary>
    /// My.Resources. The forms load their pictures from the install folder's Bin folder, so no
    /// resource is read from here.
    /// </summary>
    [global::Microsoft.VisualBasic.CompilerServices.StandardModule]
    [global::Microsoft.VisualBasic.HideModuleName]
    internal static class Resources
    {
    }
}
