// Stand-in for ComponentFactory.Krypton.Workspace (Krypton Workspace, not served): a panel that lays out the
// navigator cells of its root sequence side by side in the sequence's orientation. No dragging or docking.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using ComponentFactory.Krypton.Navigator;

namespace ComponentFactory.Krypton.Workspace
{
    [Flags] public enum CompactFlags { None = 0, RemoveEmptyCells = 1, RemoveEmptySequences = 2, PromoteLeafs = 4, AtLeastOneVisibleCell = 8, All = 15 }

    public class KryptonWorkspaceCell : KryptonNavigator
    {
        public bool Spring { get; set; } = true;
    }

    public class KryptonWorkspaceSequence : Component
    {
        public KryptonWorkspaceSequence() { Children = new WorkspaceChildren(this); }
        public WorkspaceChildren Children { get; private set; }
        public Orientation Orientation { get; set; }
        public string UniqueName { get; set; }
        public KryptonWorkspace WorkspaceControl { get; set; }
        /// <summary>The cells under this sequence, in order, nested sequences flattened.</summary>
        public IEnumerable<KryptonWorkspaceCell> Cells()
        {
            foreach (Component c in Children)
            {
                if (c is KryptonWorkspaceCell cell) yield return cell;
                else if (c is KryptonWorkspaceSequence s) foreach (var inner in s.Cells()) yield return inner;
            }
        }
    }

    public class WorkspaceChildren : List<Component>
    {
        private readonly KryptonWorkspaceSequence owner;
        public WorkspaceChildren(KryptonWorkspaceSequence owner) { this.owner = owner; }
        /// <summary>
        /// Only Add and AddRange relayout the panel; Remove, Insert and Clear are List's own
        /// methods and leave the panel as it was.
        /// </summary>
        public new void Add(Component c) { base.Add(c); Changed(); }
        public new void AddRange(IEnumerable<Component> items) { base.AddRange(items); Changed(); }
        private void Changed() { if (owner.WorkspaceControl != null) owner.WorkspaceControl.Relayout(); }
    }

    public class WorkspaceContextMenus { public bool ShowContextMenu { get; set; } = true; }

    public class KryptonWorkspace : Panel, ISupportInitialize
    {
        public KryptonWorkspace() { Root = new KryptonWorkspaceSequence { WorkspaceControl = this }; ContextMenus = new WorkspaceContextMenus(); }
        public KryptonWorkspaceSequence Root { get; private set; }
        public WorkspaceContextMenus ContextMenus { get; private set; }
        public bool AllowPageDrag { get; set; }
        public CompactFlags CompactFlags { get; set; }
        public void BeginInit() { }
        public void EndInit() { Relayout(); }

        /// <summary>Puts the root's cells in this panel and shares its space among them.</summary>
        public void Relayout()
        {
            var cells = new List<KryptonWorkspaceCell>(Root.Cells());
            foreach (var cell in cells) if (cell.Parent != this) Controls.Add(cell);
            PerformLayout();
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            var cells = new List<KryptonWorkspaceCell>();
            foreach (var cell in Root.Cells()) if (cell.Visible) cells.Add(cell);
            if (cells.Count == 0) return;
            var area = DisplayRectangle;
            bool vertical = Root.Orientation == Orientation.Vertical;
            // Cells share the space equally in the root's orientation, nested sequences included,
            // and the remainder stays empty (300 pixels over 7 cells gives 42 each, 6 spare); the
            // real KryptonWorkspace lays each sequence out in its own orientation, with splitters.
            int share = (vertical ? area.Height : area.Width) / cells.Count;
            for (int i = 0; i < cells.Count; i++)
            {
                cells[i].Dock = DockStyle.None;
                cells[i].Bounds = vertical
                    ? new System.Drawing.Rectangle(area.Left, area.Top + i * share, area.Width, share)
                    : new System.Drawing.Rectangle(area.Left + i * share, area.Top, share, area.Height);
            }
        }
    }
}
