// Stand-in for the shapes of Microsoft.VisualBasic.PowerPacks: a ShapeContainer control that draws
// its shapes behind the form's other controls, and a RectangleShape drawn with its border colour
// and, when BackStyle is Opaque, filled with its back colour.

using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    public enum BackStyle
    {
        Transparent = 0,
        Opaque = 1
    }

    /// <summary>
    /// Unlike the PowerPacks Shape, this one has no Visible property and raises no mouse or click
    /// events.
    /// </summary>
    public abstract class Shape : Component
    {
        private Color borderColor = SystemColors.WindowText;

        public string Name { get; set; }

        /// <summary>The container drawing the shape; set when the shape is added to its Shapes.</summary>
        [Browsable(false)]
        public ShapeContainer Parent { get; internal set; }

        public Color BorderColor
        {
            get { return borderColor; }
            set
            {
                borderColor = value;
                Invalidate();
            }
        }

        internal abstract void Draw(Graphics g);

        protected void Invalidate()
        {
            if (Parent != null) Parent.Invalidate();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && Parent != null) Parent.Shapes.Remove(this);
            base.Dispose(disposing);
        }
    }

    public class RectangleShape : Shape
    {
        private Rectangle bounds = new Rectangle(0, 0, 75, 23);
        private Color backColor = SystemColors.Control;
        private BackStyle backStyle = BackStyle.Transparent;

        public Point Location
        {
            get { return bounds.Location; }
            set
            {
                bounds.Location = value;
                Invalidate();
            }
        }

        public Size Size
        {
            get { return bounds.Size; }
            set
            {
                bounds.Size = value;
                Invalidate();
            }
        }

        public Color BackColor
        {
            get { return backColor; }
            set
            {
                backColor = value;
                Invalidate();
            }
        }

        public BackStyle BackStyle
        {
            get { return backStyle; }
            set
            {
                backStyle = value;
                Invalidate();
            }
        }

        /// <summary>
        /// Only a solid fill and a one-pixel border are drawn. FillStyle, BorderWidth, BorderStyle
        /// and CornerRadius of the PowerPacks RectangleShape have no counterpart here.
        /// </summary>
        internal override void Draw(Graphics g)
        {
            if (backStyle == BackStyle.Opaque)
            {
                using (var brush = new SolidBrush(backColor))
                    g.FillRectangle(brush, bounds);
            }
            using (var pen = new Pen(BorderColor))
                g.DrawRectangle(pen, bounds.X, bounds.Y, bounds.Width - 1, bounds.Height - 1);
        }
    }

    public class ShapeCollection : IEnumerable<Shape>
    {
        private readonly List<Shape> shapes = new List<Shape>();
        private readonly ShapeContainer owner;

        internal ShapeCollection(ShapeContainer owner)
        {
            this.owner = owner;
        }

        public int Count
        {
            get { return shapes.Count; }
        }

        public Shape this[int index]
        {
            get { return shapes[index]; }
        }

        public void Add(Shape shape)
        {
            if (shape == null || shapes.Contains(shape)) return;
            if (shape.Parent != null && shape.Parent != owner) shape.Parent.Shapes.Remove(shape);
            shapes.Add(shape);
            shape.Parent = owner;
            owner.Invalidate();
        }

        public void AddRange(Shape[] shapes)
        {
            foreach (Shape s in shapes) Add(s);
        }

        public void Remove(Shape shape)
        {
            if (shapes.Remove(shape))
            {
                shape.Parent = null;
                owner.Invalidate();
            }
        }

        public IEnumerator<Shape> GetEnumerator()
        {
            return shapes.GetEnumerator();
        }

        IEnumerator IEnumerable.GetEnumerator()
        {
            return GetEnumerator();
        }
    }

    /// <summary>A see-through control that draws its shapes in the order they were added.</summary>
    public class ShapeContainer : UserControl
    {
        public ShapeContainer()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
            BackColor = Color.Transparent;
            Shapes = new ShapeCollection(this);
        }

        public ShapeCollection Shapes { get; private set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            foreach (Shape s in Shapes)
                s.Draw(e.Graphics);
        }
    }
}
