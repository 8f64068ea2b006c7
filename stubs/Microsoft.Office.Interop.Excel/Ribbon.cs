// Stand-in for Office's ribbon extensibility types (Microsoft.Office.Core.IRibbonExtensibility, IRibbonUI,
// IRibbonControl): Office asks an add-in for its ribbon XML through IRibbonExtensibility, and hands the
// add-in's callbacks the ribbon (IRibbonUI) and the control clicked (IRibbonControl). Both of these are the
// host's own: here the example ExcelHost implements them.
namespace Microsoft.Office.Core
{
    public interface IRibbonExtensibility
    {
        string GetCustomUI(string RibbonID);
    }

    public interface IRibbonUI
    {
        /// <summary>Asks every control's callbacks (getEnabled...) again.</summary>
        void Invalidate();
    }

    public interface IRibbonControl
    {
        string Id { get; }
    }
}
