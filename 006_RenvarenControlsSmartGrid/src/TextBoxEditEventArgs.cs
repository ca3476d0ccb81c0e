/*
 * Holds the event arguments, handler delegates, data-source interface and enumerations that the
 * grid's other types share. The text box and check box arguments derive from CancelEventArgs, so a
 * handler can set Cancel, and the text box arguments also let a handler overwrite the new text.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Renvaren.Controls.SmartGrid
{
	#region Event arguments

  public class TextBoxEditEventArgs : CancelEventArgs
	{
		private string		m_sOldText;
		private string		m_sNewText;
		private Cell		m_Cell;
		/// <summary>
		/// Leaves Cell null as well as both texts.
		/// </summary>
		internal TextBoxEditEventArgs()
		{
			m_sOldText = m_sNewText = null;
		}
		internal TextBoxEditEventArgs(string sOldText, string sNewText, Cell cell)
		{
			m_sOldText = sOldText;
			m_sNewText = sNewText;
			m_Cell = cell;
		}
		public string OldText			{get{return m_sOldText;}}
		/// <summary>
		/// NewText is the only writable member in these argument classes, so a handler can store a
		/// different text in the same instance while OldText keeps the earlier value.
		/// </summary>
		public string NewText			{get{return m_sNewText;}set{m_sNewText = value;}}
		public Cell Cell				{get{return m_Cell;}}
	}

	public class CheckBoxEditEventArgs : CancelEventArgs
	{
		private bool m_bOldState;
		/// <summary>
		/// Without an argument, OldState reads as false.
		/// </summary>
		internal CheckBoxEditEventArgs()
		{
			m_bOldState = false;
		}
		internal CheckBoxEditEventArgs(bool bOldState)
		{
			m_bOldState = bOldState;
		}
		public bool OldState	{get{return m_bOldState;}}
    }

    public class CustomEditEventArgs : EventArgs
    {
        private Control m_Control;
        private Cell    m_cell;
        /// <summary>
        /// Leaves both Control and Cell null.
        /// </summary>
        internal CustomEditEventArgs()
        {
            m_Control = null;
		}
		internal CustomEditEventArgs(Cell cell, Control control)
		{
            m_Control = control;
            m_cell    = cell;
		}
        public Control Control { get { return m_Control; } }
        public Cell    Cell    { get { return m_cell; } }
    }

	#endregion

    #region Delegates

    public delegate void CellClickHandler(object sender, CellEventArgs e);

    public delegate void CheckBoxEditHandler(object sender, CheckBoxEditEventArgs e);

    public delegate void ColumnResizeHandler(object sender, ColumnResizeEventArgs e);

    public delegate void CustomEditHandler(object sender, CustomEditEventArgs e);

    public delegate void CustomizeCellHandler(object sender, CustomizeCellEventArgs e);

    public delegate void RowResizeHandler(object sender, RowResizeEventArgs e);

    public delegate void TextBoxEditHandler(object sender, TextBoxEditEventArgs e);

    #endregion

    #region Interfaces

    /// <summary>
    /// Extends IDisposable, so implementations carry Dispose as well as Close, and Current is
    /// exposed as an untyped IList.
    /// </summary>
    public interface IDataConnector : IDisposable
    {
        bool Open();

        bool IsOpen { get; }

        void Close();

        bool MoveNext();

        System.Collections.IList Current { get; }

        Mapping Mapping { get; }
    }

    interface IWidth
    {
        int GetWidth();
    }

    #endregion

    #region Enumerators

    public enum Alignment
    {
        /// <summary>
        /// Default is -1, apart from the others. Each corner value is the sum of a center and a
        /// middle entry: TopLeft 10 = TopCenter 8 + MiddleLeft 2, and BottomRight 5 = BottomCenter
        /// 4 + MiddleRight 1.
        /// </summary>
        Default     = -1,

        TopLeft     =  10,
        MiddleLeft  =  2,
        BottomLeft  =  6,

        TopCenter   =  8,
        MiddleCenter = 0,
        BottomCenter = 4,

        TopRight     = 9,
        MiddleRight  = 1,
        BottomRight  = 5,
    }

    public enum CellEditType
    {
        None,
        TextBox,
        CheckBox,
        Custom
    }

    public enum ImagePosition
    {
        None,
        Left,
        Right,
        Background,
        Foreground
    }

	internal enum VerticalAlignment
	{
		Top,
		Middle,
		Bottom
	}

    internal enum ColorDefault
    {
        BackColor = 0,
        AlternatingBackColor = 1,
        SelectionBackColor = 2,
        HeaderBackColor = 3,
        ForeColor = 4,
        AlternatingForeColor = 5,
        SelectionForeColor = 6,
        HeaderForeColor = 7,
        Background = 8,
        GridLineColor = 9,
        /// <summary>
        /// _Count gets 10 by counting on from GridLineColor's 9, so it equals the number of entries
        /// above it.
        /// </summary>
        _Count
    }
    internal enum ChangeType
    {
        /// <summary>
        /// Other is first, so it is 0 and is also the default ChangeType value.
        /// </summary>
        Other,
        Insert,
        Remove,
        Clear
    }
    #endregion
}
