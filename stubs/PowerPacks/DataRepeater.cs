// Stand-in for the DataRepeater of Microsoft.VisualBasic.PowerPacks: a scrolling panel that shows
// one copy of its ItemTemplate per record of DataSource, stacked vertically. Each copy gets the
// template controls' designer-set properties; a property that a template control binds
// (DataBindings) is filled from the copy's own record, after ItemValueNeeded has had a chance to
// change the value. DrawItem is raised for each copy once it is filled. Clicking a copy makes it
// the current item (kept in step with a BindingSource's Position) and raises
// CurrentItemIndexChanged. Copies are rebuilt when the list changes. Display only: edits in a
// copy are not written back to the record.

using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.PowerPacks
{
    public delegate void DataRepeaterItemEventHandler(object sender, DataRepeaterItemEventArgs e);

    public delegate void DataRepeaterItemValueEventHandler(object sender, DataRepeaterItemValueEventArgs e);

    public class DataRepeaterItemEventArgs : EventArgs
    {
        public DataRepeaterItemEventArgs(DataRepeaterItem dataRepeaterItem)
        {
            DataRepeaterItem = dataRepeaterItem;
        }

        public DataRepeaterItem DataRepeaterItem { get; private set; }
    }

    public class DataRepeaterItemValueEventArgs : EventArgs
    {
        public DataRepeaterItemValueEventArgs(int itemIndex, Control control, string propertyName, object value)
        {
            ItemIndex = itemIndex;
            Control = control;
            PropertyName = propertyName;
            Value = value;
        }

        public int ItemIndex { get; private set; }

        public Control Control { get; private set; }

        public string PropertyName { get; private set; }

        /// <summary>The bound value; a handler may replace it before it is shown.</summary>
        public object Value { get; set; }
    }

    /// <summary>The item template, and each copy of it shown for a record.</summary>
    public class DataRepeaterItem : Panel
    {
        private bool current;

        public DataRepeaterItem()
        {
            ItemIndex = -1;
        }

        [Browsable(false)]
        public int ItemIndex { get; internal set; }

        internal bool IsCurrent
        {
            get { return current; }
            set
            {
                if (current == value) return;
                current = value;
                Invalidate();
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Rectangle r = ClientRectangle;
            if (current)
            {
                using (var pen = new Pen(SystemColors.Highlight, 2f))
                    e.Graphics.DrawRectangle(pen, 1, 1, r.Width - 2, r.Height - 2);
            }
            else
            {
                e.Graphics.DrawLine(SystemPens.ControlDark, 0, r.Height - 1, r.Width, r.Height - 1);
            }
        }
    }

    public class DataRepeater : Panel
    {
        private readonly List<DataRepeaterItem> items = new List<DataRepeaterItem>();
        private object dataSource;
        private IBindingList watchedList;
        private BindingSource watchedSource;
        private int currentItemIndex = -1;
        private bool rebuildPending;
        private bool rebuildPosted;

        public DataRepeater()
        {
            AutoScroll = true;
            ItemTemplate = new DataRepeaterItem();
            ItemTemplate.Size = new Size(200, 100);
        }

        /// <summary>
        /// DrawItem is raised once for each copy, straight after a rebuild. The PowerPacks control
        /// raises it each time an item must be painted, for example as it scrolls into view.
        /// </summary>
        public event DataRepeaterItemEventHandler DrawItem;

        /// <summary>
        /// Here this event is raised for every bound property of every copy each time the copies
        /// are built. The PowerPacks control raises ItemValueNeeded only when VirtualMode is true,
        /// and this stub has no VirtualMode.
        /// </summary>
        public event DataRepeaterItemValueEventHandler ItemValueNeeded;

        public event EventHandler CurrentItemIndexChanged;

        /// <summary>The controls copied for each record. It is never shown itself.</summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public DataRepeaterItem ItemTemplate { get; private set; }

        [DefaultValue(null)]
        public object DataSource
        {
            get { return dataSource; }
            set
            {
                if (ReferenceEquals(value, dataSource)) return;
                Unwatch();
                dataSource = value;
                Watch();
                currentItemIndex = -1;
                RequestRebuild();
            }
        }

        [Browsable(false)]
        public int ItemCount
        {
            get { return items.Count; }
        }

        [Browsable(false)]
        public int CurrentItemIndex
        {
            get { return currentItemIndex; }
            set
            {
                int index = items.Count == 0 ? -1 : Math.Max(0, Math.Min(value, items.Count - 1));
                if (index == currentItemIndex) return;
                currentItemIndex = index;
                for (int i = 0; i < items.Count; i++)
                    items[i].IsCurrent = i == index;
                if (index >= 0)
                {
                    ScrollControlIntoView(items[index]);
                    if (watchedSource != null && watchedSource.Position != index && index < watchedSource.Count)
                        watchedSource.Position = index;
                }
                EventHandler h = CurrentItemIndexChanged;
                if (h != null) h(this, EventArgs.Empty);
            }
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (rebuildPending) RequestRebuild();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                Unwatch();
                ItemTemplate.Dispose();
            }
            base.Dispose(disposing);
        }

        private void Watch()
        {
            watchedSource = dataSource as BindingSource;
            watchedList = ListBindingHelper.GetList(dataSource) as IBindingList;
            if (watchedList != null) watchedList.ListChanged += OnListChanged;
            if (watchedSource != null) watchedSource.PositionChanged += OnPositionChanged;
        }

        private void Unwatch()
        {
            if (watchedList != null) watchedList.ListChanged -= OnListChanged;
            if (watchedSource != null) watchedSource.PositionChanged -= OnPositionChanged;
            watchedList = null;
            watchedSource = null;
        }

        private void OnListChanged(object sender, ListChangedEventArgs e)
        {
            RequestRebuild();
        }

        private void OnPositionChanged(object sender, EventArgs e)
        {
            if (!rebuildPending && watchedSource.Position < items.Count)
                CurrentItemIndex = watchedSource.Position;
        }

        // Rebuilding waits for the message loop, so a burst of list changes rebuilds once and
        // handlers never run in the middle of the caller's list update.
        private void RequestRebuild()
        {
            rebuildPending = true;
            if (!IsHandleCreated || rebuildPosted) return;
            rebuildPosted = true;
            BeginInvoke(new MethodInvoker(Rebuild));
        }

        private void Rebuild()
        {
            rebuildPosted = false;
            if (!rebuildPending || IsDisposed) return;
            rebuildPending = false;

            SuspendLayout();
            AutoScrollPosition = Point.Empty;
            foreach (DataRepeaterItem old in items)
            {
                Controls.Remove(old);
                old.Dispose();
            }
            items.Clear();

            IList list = ListBindingHelper.GetList(dataSource) as IList;
            PropertyDescriptorCollection fields = list == null ? null : ListBindingHelper.GetListItemProperties(list);
            int count = list == null ? 0 : list.Count;
            Size size = ItemTemplate.Size;
            // Items take the visible width, less the scroll bar when they overflow.
            int width = Math.Max(ClientSize.Width - (count * size.Height > ClientSize.Height ? SystemInformation.VerticalScrollBarWidth : 0), 1);
            // One copy is made for every record at once, so a long list creates that many
            // controls. The PowerPacks control creates items only for the visible rows and reuses
            // them while scrolling.
            for (int i = 0; i < count; i++)
            {
                // Copies are stacked top to bottom only. The PowerPacks control can also lay them
                // out side by side through LayoutStyle, which this stub lacks.
                var item = new DataRepeaterItem
                {
                    ItemIndex = i,
                    Location = new Point(0, i * size.Height),
                    Size = new Size(width, size.Height),
                    BackColor = ItemTemplate.BackColor
                };
                foreach (Control c in ItemTemplate.Controls)
                    item.Controls.Add(CopyControl(c, i, list[i], fields));
                HookClicks(item, item);
                items.Add(item);
            }
            Controls.AddRange(items.ToArray());
            ResumeLayout(true);

            DataRepeaterItemEventHandler h = DrawItem;
            foreach (DataRepeaterItem item in items)
            {
                if (h != null) h(this, new DataRepeaterItemEventArgs(item));
            }

            int position = watchedSource != null ? watchedSource.Position : 0;
            currentItemIndex = -1;
            CurrentItemIndex = position;
        }

        private Control CopyControl(Control template, int index, object record, PropertyDescriptorCollection fields)
        {
            Control copy = CreateLike(template.GetType());
            foreach (PropertyDescriptor pd in TypeDescriptor.GetProperties(template))
            {
                if (pd.IsReadOnly || !pd.IsBrowsable || pd.SerializationVisibility == DesignerSerializationVisibility.Hidden)
                    continue;
                try
                {
                    if (pd.ShouldSerializeValue(template))
                        pd.SetValue(copy, pd.GetValue(template));
                }
                catch (Exception)
                {
                    // A property the copy refuses keeps its default.
                }
            }
            copy.Name = template.Name;
            copy.Visible = template.Visible;
            copy.Location = template.Location;
            copy.Size = template.Size;

            foreach (Binding b in template.DataBindings)
            {
                PropertyDescriptor field = fields == null ? null : fields.Find(b.BindingMemberInfo.BindingField, true);
                object value = field == null ? null : field.GetValue(record);
                if (value is DBNull) value = null;
                var e = new DataRepeaterItemValueEventArgs(index, copy, b.PropertyName, value);
                DataRepeaterItemValueEventHandler h = ItemValueNeeded;
                if (h != null) h(this, e);
                SetProperty(copy, b.PropertyName, e.Value);
            }

            foreach (Control child in template.Controls)
                copy.Controls.Add(CopyControl(child, index, record, fields));
            return copy;
        }

        private static Control CreateLike(Type type)
        {
            for (Type t = type; t != null && typeof(Control).IsAssignableFrom(t); t = t.BaseType)
            {
                if (t.IsAbstract || t.GetConstructor(Type.EmptyTypes) == null) continue;
                try
                {
                    return (Control)Activator.CreateInstance(t);
                }
                catch (Exception)
                {
                    // Fall back to the nearest base type that can be made.
                }
            }
            return new Control();
        }

        private static void SetProperty(Control control, string name, object value)
        {
            PropertyDescriptor pd = TypeDescriptor.GetProperties(control).Find(name, true);
            if (pd == null || pd.IsReadOnly) return;
            try
            {
                if (value == null)
                    pd.SetValue(control, pd.PropertyType == typeof(string) ? "" : null);
                else if (pd.PropertyType.IsInstanceOfType(value))
                    pd.SetValue(control, value);
                else if (pd.PropertyType == typeof(string))
                    pd.SetValue(control, Convert.ToString(value, System.Globalization.CultureInfo.CurrentCulture));
                else
                    pd.SetValue(control, pd.Converter.ConvertFrom(value));
            }
            catch (Exception)
            {
                // A value the property cannot take leaves the template's value.
            }
        }

        private void HookClicks(Control control, DataRepeaterItem item)
        {
            control.MouseDown += (s, e) => CurrentItemIndex = item.ItemIndex;
            control.Enter += (s, e) => CurrentItemIndex = item.ItemIndex;
            foreach (Control child in control.Controls)
                HookClicks(child, item);
        }
    }
}
