using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Globalization;
using System.Reflection;

namespace Renvaren.Controls.SmartGrid
{
    /// <summary>A column: shows one public property (DataMember) of each bound object.</summary>
    public class Column
    {
        private int m_width = 60;

        internal SmartGrid Grid;

        public Alignment Alignment { get; set; } = Alignment.Default;
        public string Style { get; set; }
        public string SelectionStyle { get; set; }
        public string AlternatingStyle { get; set; }
        public string HeaderStyle { get; set; }
        public string DataMember { get; set; }
        public string HeaderText { get; set; }
        public bool CustomizeCells { get; set; }

        public int Width
        {
            get { return m_width; }
            set
            {
                m_width = Math.Max(0, value);
                if (Grid != null)
                    Grid.UpdateLayout();
            }
        }
    }

    /// <summary>Named colours/font/alignment that a column refers to by Name.
    /// Empty colours, a null font and Alignment.Default fall back to the grid's own values.</summary>
    public class Style
    {
        public string Name { get; set; }
        public Color BackColor { get; set; } = Color.Empty;
        public Color ForeColor { get; set; } = Color.Empty;
        public Font Font { get; set; }
        public Alignment TextAlignment { get; set; } = Alignment.Default;
    }

    /// <summary>One row of the grid, i.e. one object of the DataSource list.</summary>
    public class Row
    {
        private int m_height;

        internal SmartGrid Grid;

        internal Row(SmartGrid grid, object dataItem, int height)
        {
            Grid = grid;
            DataItem = dataItem;
            m_height = height;
        }

        internal object DataItem { get; set; }

        public int Height
        {
            get { return m_height; }
            set
            {
                m_height = Math.Max(1, value);
                if (Grid != null)
                    Grid.UpdateLayout();
            }
        }

        /// <summary>Reads or writes the named public property of the bound object.</summary>
        public object this[string propertyName]
        {
            get
            {
                if (DataItem == null)
                    return null;
                return GetProperty(propertyName).GetValue(DataItem, null);
            }
            set
            {
                PropertyInfo property = GetProperty(propertyName);
                Type type = Nullable.GetUnderlyingType(property.PropertyType) ?? property.PropertyType;
                object converted = value;
                if (value != null && !type.IsInstanceOfType(value))
                    converted = Convert.ChangeType(value, type, CultureInfo.CurrentCulture);
                property.SetValue(DataItem, converted, null);
                if (Grid != null)
                    Grid.Invalidate();
            }
        }

        internal string GetText(string propertyName)
        {
            if (DataItem == null || string.IsNullOrEmpty(propertyName))
                return string.Empty;
            PropertyInfo property = DataItem.GetType().GetProperty(propertyName);
            if (property == null || property.GetIndexParameters().Length > 0)
                return string.Empty;
            object value = property.GetValue(DataItem, null);
            return value == null ? string.Empty : value.ToString();
        }

        private PropertyInfo GetProperty(string propertyName)
        {
            PropertyInfo property = DataItem.GetType().GetProperty(propertyName);
            if (property == null)
                throw new ArgumentException("The bound object has no public property '" + propertyName + "'.", "propertyName");
            return property;
        }
    }

    /// <summary>The selected cell; RowIndex is -1 and Row null when nothing is selected.</summary>
    public class Cell
    {
        internal Cell(int rowIndex, Row row)
        {
            RowIndex = rowIndex;
            Row = row;
        }

        public int RowIndex { get; private set; }
        public Row Row { get; private set; }
    }

    public class RowCollection : ReadOnlyCollection<Row>
    {
        internal RowCollection(List<Row> rows) : base(rows)
        {
        }
    }

    public class ColumnCollection : Collection<Column>
    {
        private readonly SmartGrid m_grid;

        internal ColumnCollection(SmartGrid grid)
        {
            m_grid = grid;
        }

        protected override void InsertItem(int index, Column item)
        {
            item.Grid = m_grid;
            base.InsertItem(index, item);
            m_grid.UpdateLayout();
        }

        protected override void SetItem(int index, Column item)
        {
            item.Grid = m_grid;
            base.SetItem(index, item);
            m_grid.UpdateLayout();
        }

        protected override void RemoveItem(int index)
        {
            base.RemoveItem(index);
            m_grid.UpdateLayout();
        }

        protected override void ClearItems()
        {
            base.ClearItems();
            m_grid.UpdateLayout();
        }
    }

    public class StyleCollection : Collection<Style>
    {
        private readonly SmartGrid m_grid;

        internal StyleCollection(SmartGrid grid)
        {
            m_grid = grid;
        }

        /// <summary>The style with the given name, or null.</summary>
        internal Style Find(string name)
        {
            if (string.IsNullOrEmpty(name))
                return null;
            foreach (Style style in this)
            {
                if (style != null && style.Name == name)
                    return style;
            }
            return null;
        }

        protected override void InsertItem(int index, Style item)
        {
            base.InsertItem(index, item);
            m_grid.Invalidate();
        }

        protected override void SetItem(int index, Style item)
        {
            base.SetItem(index, item);
            m_grid.Invalidate();
        }

        protected override void RemoveItem(int index)
        {
            base.RemoveItem(index);
            m_grid.Invalidate();
        }

        protected override void ClearItems()
        {
            base.ClearItems();
            m_grid.Invalidate();
        }
    }

    // Types named by TextBoxEditEventArgs.cs; the grid does not raise these events.
    public class CellEventArgs : EventArgs
    {
    }

    public class ColumnResizeEventArgs : EventArgs
    {
    }

    public class CustomizeCellEventArgs : EventArgs
    {
    }

    public class RowResizeEventArgs : EventArgs
    {
    }

    public class Mapping
    {
    }
}
