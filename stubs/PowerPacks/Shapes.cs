// Stand-in for the Visual Basic PowerPacks shapes (Microsoft.VisualBasic.PowerPacks): a transparent
// container control that draws the line shapes it holds, in its own client coordinates.
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    /// <summary>
    /// These shapes only draw themselves, while PowerPacks shapes also take clicks and other mouse
    /// events and can be hidden with Visible.
    /// </summary>
    public abstract class Shape : Component
    {
        private Color _borderColor = SystemColors.ControlText;
        private int _borderWidth = 1;
        internal ShapeContainer ParentContainer;

        public string Name { get; set; }

        public Color BorderColor
        {
            get { return _borderColor; }
            set { _borderColor = value; Invalidate(); }
        }

        public int BorderWidth
        {
            get { return _borderWidth; }
            set { _borderWidth = value; Invalidate(); }
        }

        protected void Invalidate()
        {
            if (ParentContainer != null) ParentContainer.Invalidate();
        }

        protected internal abstract void Draw(Graphics graphics);
    }

    public class LineShape : Shape
    {
        private int _x1, _y1, _x2, _y2;

        public int X1 { get { return _x1; } set { _x1 = value; Invalidate(); } }
        public int Y1 { get { return _y1; } set { _y1 = value; Invalidate(); } }
        public int X2 { get { return _x2; } set { _x2 = value; Invalidate(); } }
        public int Y2 { get { return _y2; } set { _y2 = value; Invalidate(); } }

        /// <summary>
        /// Draws a solid line, where a PowerPacks line also follows its BorderStyle for dashes and
        /// dots.
        /// </summary>
        protected internal override void Draw(Graphics graphics)
        {
            using (var loPen = new Pen(BorderColor, BorderWidth)) graphics.DrawLine(loPen, X1, Y1, X2, Y2);
        }
    }

    public class ShapeCollection : Collection<Shape>
    {
        private readonly ShapeContainer _owner;
        internal ShapeCollection(ShapeContainer owner) { _owner = owner; }

        public void AddRange(Shape[] shapes)
        {
            foreach (var loShape in shapes) Add(loShape);
        }

        protected override void InsertItem(int index, Shape item)
        {
            base.InsertItem(index, item);
            item.ParentContainer = _owner;
            _owner.Invalidate();
        }

        protected override void RemoveItem(int index)
        {
            this[index].ParentContainer = null;
            base.RemoveItem(index);
            _owner.Invalidate();
        }
    }

    public class ShapeContainer : UserControl
    {
        public ShapeContainer()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer, true);
            BackColor = Color.Transparent;
            Shapes = new ShapeCollection(this);
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public ShapeCollection Shapes { get; private set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (var loShape in Shapes) loShape.Draw(e.Graphics);
        }
    }
}
