// Stand-in for the Telerik WinForms control suite, written from the project's callers: the tree
// view on System.Windows.Forms.TreeView, bound to a list whose items point at their parent item,
// with check boxes, selection that follows the list's current item, and drag and drop of nodes.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    /// <summary>
    /// Node, collection, event-argument and tree view types rebuild the nodes from the bound list
    /// with WinForms TreeView underneath. Selection, check and drop changes are written back to the
    /// bound item or BindingSource, and the syncing and filling flags keep those writes from
    /// echoing back into the tree.
    /// </summary>
    public class RadTreeNode : TreeNode
    {
        CheckType checkType = CheckType.CheckBox;
        public RadTreeNode() { }
        public RadTreeNode(string text) : base(text) { Name = text; }
        public object Value { get; set; }
        public object DataBoundItem { get; internal set; }
        /// <summary>None leaves the node out of checking: it can't be checked and isn't among CheckedNodes.</summary>
        public CheckType CheckType { get => checkType; set { checkType = value; if (value == CheckType.None) Checked = false; } }
        public new RadTreeNode Parent => base.Parent as RadTreeNode;
        public override string ToString() => Text;
    }

    public class RadTreeNodeCollection : IEnumerable<RadTreeNode>
    {
        readonly TreeNodeCollection nodes;
        internal RadTreeNodeCollection(TreeNodeCollection nodes) { this.nodes = nodes; }
        public int Count => nodes.Count;
        public RadTreeNode this[int index] => (RadTreeNode)nodes[index];
        public RadTreeNode this[string name] => nodes.Cast<RadTreeNode>().FirstOrDefault(n => n.Name == name);
        public RadTreeNode Add(string text) { var node = new RadTreeNode(text); nodes.Add(node); return node; }
        public void Add(RadTreeNode node) => nodes.Add(node);
        public void Remove(RadTreeNode node) => nodes.Remove(node);
        public void Clear() => nodes.Clear();
        public IEnumerator<RadTreeNode> GetEnumerator() => nodes.Cast<RadTreeNode>().GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>Names the members of a list that make up a parent-child relation of a bound tree.</summary>
    public class RelationBinding
    {
        public string RelationName { get; set; }
        public object DataSource { get; set; }
        public string DisplayMember { get; set; }
        public string ValueMember { get; set; }
        public string ParentMember { get; set; }
        public string ChildMember { get; set; }
    }

    public class RelationBindingCollection : Collection<RelationBinding>
    {
        public void AddRange(params RelationBinding[] items) { foreach (var item in items) Add(item); }
    }

    public class RadTreeViewEventArgs : EventArgs
    {
        public RadTreeViewEventArgs(RadTreeNode node) { Node = node; }
        public RadTreeNode Node { get; }
    }

    public class RadTreeViewCancelEventArgs : RadTreeViewEventArgs
    {
        public RadTreeViewCancelEventArgs(RadTreeNode node) : base(node) { }
        public bool Cancel { get; set; }
    }

    public class TreeNodeFormattingEventArgs : RadTreeViewEventArgs
    {
        public TreeNodeFormattingEventArgs(RadTreeNode node) : base(node) { }
    }

    public class RadTreeViewDragEventArgs : RadTreeViewEventArgs
    {
        public RadTreeViewDragEventArgs(RadTreeNode node, RadTreeNode targetNode) : base(node) { TargetNode = targetNode; }
        public RadTreeNode TargetNode { get; }
    }

    public class RadTreeViewDragCancelEventArgs : RadTreeViewDragEventArgs
    {
        public RadTreeViewDragCancelEventArgs(RadTreeNode node, RadTreeNode targetNode) : base(node, targetNode) { }
        public bool Cancel { get; set; }
    }

    /// <summary>
    /// Tree view. Bound through DataSource: each item becomes a node showing DisplayMember, holding
    /// ValueMember; ChildMember is an item's key and ParentMember its parent's key (an item whose
    /// parent is not in the list is a root); CheckedMember holds the check state. Selecting a node
    /// makes its item the list's current item; a drop moves the node and writes the new parent key.
    /// </summary>
    public class RadTreeView : TreeView, ISupportInitialize
    {
        object dataSource;
        string displayMember, valueMember, parentMember, childMember, checkedMember;
        bool filling, syncing;
        int spacing;

        public RadTreeView()
        {
            Nodes = new RadTreeNodeCollection(base.Nodes);
            HideSelection = false;
        }

        public RootRadElement RootElement { get; } = new RootRadElement();
        public new RadTreeNodeCollection Nodes { get; }
        public new RadTreeNode SelectedNode { get => base.SelectedNode as RadTreeNode; set => base.SelectedNode = value; }
        public RelationBindingCollection RelationBindings { get; } = new RelationBindingCollection();
        public bool TriStateMode { get; set; }
        public bool AllowDragDrop { get => AllowDrop; set => AllowDrop = value; }
        public int SpacingBetweenNodes { get => spacing; set { spacing = value; if (value > 0) ItemHeight = Font.Height + 3 + value; } }
        public string DisplayMember { get => displayMember; set { displayMember = value; Fill(); } }
        public string ValueMember { get => valueMember; set { valueMember = value; Fill(); } }
        public string ParentMember { get => parentMember; set { parentMember = value; Fill(); } }
        public string ChildMember { get => childMember; set { childMember = value; Fill(); } }
        public string CheckedMember { get => checkedMember; set { checkedMember = value; Fill(); } }
        public object DataSource
        {
            get => dataSource;
            set
            {
                if (dataSource is IBindingList old) old.ListChanged -= OnListChanged;
                if (dataSource is BindingSource oldSource) oldSource.CurrentChanged -= OnCurrentChanged;
                dataSource = value;
                if (value is IBindingList list) list.ListChanged += OnListChanged;
                if (value is BindingSource source) source.CurrentChanged += OnCurrentChanged;
                Fill();
            }
        }

        public IEnumerable<RadTreeNode> CheckedNodes => All(Nodes).Where(n => n.Checked && n.CheckType != CheckType.None).ToList();

        /// <summary>The first node, at any depth, whose text is <paramref name="text"/>.</summary>
        public RadTreeNode Find(string text) => All(Nodes).FirstOrDefault(n => n.Text == text);

        public event EventHandler<RadTreeViewEventArgs> SelectedNodeChanged;
        public event EventHandler<RadTreeViewCancelEventArgs> NodeCheckedChanging;
        public event EventHandler<RadTreeViewEventArgs> NodeCheckedChanged;
        public event EventHandler<TreeNodeFormattingEventArgs> NodeFormatting;
        public event EventHandler<RadTreeViewDragCancelEventArgs> DragEnding;
        public event EventHandler<RadTreeViewDragEventArgs> DragEnded;

        static IEnumerable<RadTreeNode> All(IEnumerable<RadTreeNode> nodes) =>
            nodes.SelectMany(n => new[] { n }.Concat(All(n.Nodes.OfType<RadTreeNode>())));

        IList List => dataSource == null ? null : ListBindingHelper.GetList(dataSource) as IList;

        static PropertyDescriptor Prop(object item, string name) =>
            string.IsNullOrEmpty(name) || item == null ? null : TypeDescriptor.GetProperties(item).Find(name, true);

        static object Get(object item, string name) => Prop(item, name)?.GetValue(item);

        void OnListChanged(object sender, ListChangedEventArgs e)
        {
            if (e.ListChangedType == ListChangedType.ItemChanged && e.NewIndex >= 0 && e.NewIndex < (List?.Count ?? 0))
            {
                var item = List[e.NewIndex];
                var node = All(Nodes).FirstOrDefault(n => n.DataBoundItem == item);
                if (node != null) { node.Text = Convert.ToString(Get(item, displayMember ?? "")) ?? node.Text; return; }
            }
            Fill();
        }

        void OnCurrentChanged(object sender, EventArgs e)
        {
            var source = (BindingSource)sender;
            // while the source is being reset, its position may lie outside the new list
            if (syncing || source.Position < 0 || source.Position >= source.Count) return;
            var current = source.Current;
            var node = current == null ? null : All(Nodes).FirstOrDefault(n => n.DataBoundItem == current);
            if (node != null && node != SelectedNode) { syncing = true; SelectedNode = node; syncing = false; }
        }

        void Fill()
        {
            var list = List;
            if (list == null) return;
            var relation = RelationBindings.FirstOrDefault();
            string parent = parentMember ?? relation?.ParentMember, child = childMember ?? relation?.ChildMember;
            string display = displayMember ?? relation?.DisplayMember, value = valueMember ?? relation?.ValueMember;
            filling = true;
            BeginUpdate();
            base.Nodes.Clear();
            var byKey = new Dictionary<object, RadTreeNode>();
            var made = new List<RadTreeNode>();
            foreach (var item in list)
            {
                var text = Convert.ToString(display == null ? item : Get(item, display));
                var node = new RadTreeNode(text) { DataBoundItem = item, Value = value == null ? item : Get(item, value) };
                if (checkedMember != null) node.Checked = Get(item, checkedMember) is bool check ? check : Equals(Get(item, checkedMember), Enumerations.ToggleState.On);
                var key = child == null ? null : Get(item, child);
                if (key != null && !byKey.ContainsKey(key)) byKey[key] = node;
                made.Add(node);
            }
            foreach (var node in made)
            {
                var key = parent == null ? null : Get(node.DataBoundItem, parent);
                if (key != null && byKey.TryGetValue(key, out var owner) && owner != node && !IsUnder(owner, node, byKey, parent)) owner.Nodes.Add(node);
                else base.Nodes.Add(node);
            }
            EndUpdate();
            filling = false;
            // Raised once for each bound node after each rebuild, and its arguments hold only the
            // node. Telerik raises NodeFormatting each time a visible node element is formatted,
            // such as on scrolling or expanding, and passes that element too.
            foreach (var node in made) NodeFormatting?.Invoke(this, new TreeNodeFormattingEventArgs(node));
            if (dataSource is BindingSource source) OnCurrentChanged(source, EventArgs.Empty);
        }

        // True when 'owner' sits below 'node' in the item chain, which would make a loop.
        static bool IsUnder(RadTreeNode owner, RadTreeNode node, Dictionary<object, RadTreeNode> byKey, string parent)
        {
            for (int depth = 0; owner != null && depth < byKey.Count; depth++)
            {
                if (owner == node) return true;
                var key = Get(owner.DataBoundItem, parent);
                owner = key != null && byKey.TryGetValue(key, out var next) ? next : null;
            }
            return false;
        }

        protected override void OnAfterSelect(TreeViewEventArgs e)
        {
            base.OnAfterSelect(e);
            if (filling) return;
            var node = e.Node as RadTreeNode;
            if (!syncing && node?.DataBoundItem != null && dataSource is BindingSource source)
            {
                int index = source.IndexOf(node.DataBoundItem);
                syncing = true;
                if (index >= 0) source.Position = index;
                syncing = false;
            }
            SelectedNodeChanged?.Invoke(this, new RadTreeViewEventArgs(node));
        }

        protected override void OnBeforeCheck(TreeViewCancelEventArgs e)
        {
            base.OnBeforeCheck(e);
            if (filling || e.Cancel) return;
            var node = (RadTreeNode)e.Node;
            if (node.CheckType == CheckType.None && !node.Checked) { e.Cancel = true; return; }
            var args = new RadTreeViewCancelEventArgs(node);
            NodeCheckedChanging?.Invoke(this, args);
            e.Cancel = args.Cancel;
        }

        protected override void OnAfterCheck(TreeViewEventArgs e)
        {
            base.OnAfterCheck(e);
            if (filling) return;
            var node = (RadTreeNode)e.Node;
            var prop = Prop(node.DataBoundItem, checkedMember);
            if (prop != null && !prop.IsReadOnly) prop.SetValue(node.DataBoundItem, prop.PropertyType == typeof(Enumerations.ToggleState) ? (object)(node.Checked ? Enumerations.ToggleState.On : Enumerations.ToggleState.Off) : node.Checked);
            // Tri-state mode here only pushes a check downward. Setting a child's Checked runs
            // OnBeforeCheck and OnAfterCheck for that child, so the change cascades through
            // checkable descendants, and a handler can cancel it for each child. Parents are never
            // updated, and no node shows the indeterminate state that Telerik's tri-state mode
            // gives a parent with mixed children.
            if (TriStateMode) foreach (TreeNode sub in node.Nodes) if (sub.Checked != node.Checked && ((RadTreeNode)sub).CheckType != CheckType.None) sub.Checked = node.Checked;
            NodeCheckedChanged?.Invoke(this, new RadTreeViewEventArgs(node));
        }

        protected override void OnItemDrag(ItemDragEventArgs e)
        {
            base.OnItemDrag(e);
            if (AllowDrop && e.Item is RadTreeNode) DoDragDrop(e.Item, DragDropEffects.Move);
        }

        protected override void OnDragOver(DragEventArgs e)
        {
            base.OnDragOver(e);
            e.Effect = e.Data.GetDataPresent(typeof(RadTreeNode)) ? DragDropEffects.Move : DragDropEffects.None;
        }

        protected override void OnDragDrop(DragEventArgs e)
        {
            base.OnDragDrop(e);
            var node = e.Data.GetData(typeof(RadTreeNode)) as RadTreeNode;
            var target = GetNodeAt(PointToClient(new Point(e.X, e.Y))) as RadTreeNode;
            if (node == null || node == target) return;
            for (var up = target; up != null; up = up.Parent) if (up == node) return;
            var args = new RadTreeViewDragCancelEventArgs(node, target);
            DragEnding?.Invoke(this, args);
            if (args.Cancel) return;
            node.Remove();
            if (target == null) base.Nodes.Add(node); else target.Nodes.Add(node);
            var prop = Prop(node.DataBoundItem, parentMember);
            if (prop != null && !prop.IsReadOnly && target != null) prop.SetValue(node.DataBoundItem, Get(target.DataBoundItem, childMember));
            SelectedNode = node;
            DragEnded?.Invoke(this, new RadTreeViewDragEventArgs(node, target));
        }

        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }
}
