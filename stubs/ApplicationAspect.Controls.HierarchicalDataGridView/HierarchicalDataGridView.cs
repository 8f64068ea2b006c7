// Stand-in for ApplicationAspect.Controls.HierarchicalDataGridView (not served): a plain (Krypton) DataGridView
// that keeps the hierarchy settings (key column, parent column, root value). Every row is shown, none folded.
using ComponentFactory.Krypton.Toolkit;

namespace ApplicationAspect.Controls
{
    public class HierarchicalDataGridView : KryptonDataGridView
    {
        public object RootValue { get; set; }
        public string PrimaryKeyColumnName { get; set; }
        public string HierarchicalColumnName { get; set; }
        public bool DisplayHierarchy { get; set; }
        /// <summary>Every row is already shown.</summary>
        public void ExpandAll() { }
    }
}
