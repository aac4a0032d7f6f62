/*
 * A borderless drop-down form that lists 100 generated author and book rows in a read-only
 * DataGrid with hot-tracked row selection. LoadData builds the table and grid styles and hooks the
 * handlers. Mouse movement and current-cell changes move the highlight, and PrevRowSel tracks the
 * highlighted row. A left click on a cell, or Enter, stores "Book, Author" for that row in
 * ValueToSet, then calls RaiseEventNotify and HideDroppedForm on ParentDDButton when it is
 * assigned. Escape only hides the form.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;
using AlterS;

namespace DemoDDB_Csharp
{
	/// <summary>
	/// Summary description for frmTemplateDataGrid.
	/// </summary>
	public class frmTemplateDataGrid : System.Windows.Forms.Form
	{
		/// <summary>
		/// Sentinel for PrevRowSel meaning no row is tracked yet; it differs from -1, which HitTest
		/// reports when the point is on no row.
		/// </summary>
		private const int InitRowSel = -2;
		/// <summary>
		/// With the form's BackColor set to black, this padding around the fill-docked grid shows
		/// as a one-pixel black frame.
		/// </summary>
		private const int border_width = 1;
		private DataGridWithKeyDownEvents dataGrid1;
		private System.Data.DataSet dataSet1;
		private int PrevRowSel = InitRowSel;
		/// <summary>
		/// Last mouse position seen by dataGrid1_MouseMove, used to skip repeated events at the
		/// same point.
		/// </summary>
		private int X = 0;
		private int Y = 0;
		public Grip grip1;
		public DDButton ParentDDButton;
		public string ValueToSet;
		private System.ComponentModel.Container components = null;

		public frmTemplateDataGrid()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

			this.LoadData();
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.dataGrid1 = new DataGridWithKeyDownEvents();
			this.dataSet1 = new System.Data.DataSet();
			this.grip1 = new AlterS.Grip();
			((System.ComponentModel.ISupportInitialize)(this.dataGrid1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.dataSet1)).BeginInit();
			this.SuspendLayout();
			// 
			// dataGrid1
			// 
			this.dataGrid1.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.dataGrid1.DataMember = "";
			this.dataGrid1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.dataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText;
			this.dataGrid1.Location = new System.Drawing.Point(0, 0);
			this.dataGrid1.Name = "dataGrid1";
			this.dataGrid1.Size = new System.Drawing.Size(292, 196);
			this.dataGrid1.TabIndex = 0;
			// 
			// dataSet1
			// 
			this.dataSet1.DataSetName = "NewDataSet";
			this.dataSet1.Locale = new System.Globalization.CultureInfo("en-US");
			// 
			// grip1
			// 
			this.grip1.AdjustXShift = 4;
			this.grip1.AdjustYShift = 4;
			this.grip1.AutoAdjustPosition = true;
			this.grip1.BackColor = System.Drawing.Color.LightGreen;
			this.grip1.EdgeStyle = AlterS.GripEnum.EdgeStyles.Right | AlterS.GripEnum.EdgeStyles.Bottom;
			this.grip1.Location = new System.Drawing.Point(236, 178);
			this.grip1.Name = "grip1";
			this.grip1.ResizeDirection = AlterS.GripEnum.GripResizeDirection.HorizontAndVert;
			this.grip1.Size = new System.Drawing.Size(8, 8);
			this.grip1.Style = AlterS.GripEnum.GripStyles.SemiTransparent;
			this.grip1.TabIndex = 1;
			this.grip1.TabStop = false;
			// 
			// frmTemplateDataGrid
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(292, 196);
			this.Controls.Add(this.grip1);
			this.Controls.Add(this.dataGrid1);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.Name = "frmTemplateDataGrid";
			this.ShowInTaskbar = false;
			this.Text = "frmTemplateDataGrid";
			((System.ComponentModel.ISupportInitialize)(this.dataGrid1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.dataSet1)).EndInit();
			this.ResumeLayout(false);

		}
		#endregion

		public void LoadData()
		{
			DataTable BooksTable = new DataTable("Books");
			DataColumn AuthorColumn = new DataColumn("Author");
			DataColumn BookColumn = new DataColumn("Book");
			DataGridTableStyle TableStyle1 = new DataGridTableStyle();
			DataGridTextBoxColumn TextColumn1 = new DataGridTextBoxColumn();
			DataGridTextBoxColumn TextColumn2 = new DataGridTextBoxColumn();
			int i;
			DataRow Row;
			this.DockPadding.All = border_width;
			this.BackColor = System.Drawing.Color.Black;
			BooksTable.Columns.Add(AuthorColumn);
			BooksTable.Columns.Add(BookColumn);
			dataSet1.Tables.Add(BooksTable);
			for (i = 1; i <= 100; i++)
			{
				Row = BooksTable.NewRow();
				Row[0] = "Author name " + i;
				// Titles run opposite to the authors: row i gets "Author name i" and "Book title
				// (100-i)", so the last row pairs author 100 with title 0.
				Row[1] = "Book title " + (100-i);
				BooksTable.Rows.Add(Row);
			}
			TextColumn1.HeaderText = "Author";
			TextColumn1.MappingName = "Author";
			TextColumn1.Width = 100;
			TextColumn2.HeaderText = "Book";
			TextColumn2.MappingName = "Book";
			TextColumn2.Width = 125;
			TableStyle1.AlternatingBackColor = Color.AliceBlue;
			TableStyle1.HeaderBackColor = Color.LightSlateGray;
			TableStyle1.HeaderForeColor = Color.White;
			this.dataGrid1.BackgroundColor = Color.WhiteSmoke;

			TableStyle1.RowHeaderWidth = 25;
			TableStyle1.MappingName = "Books";
			TableStyle1.GridColumnStyles.AddRange(new DataGridColumnStyle[] {TextColumn1, TextColumn2});
			this.dataGrid1.CaptionVisible = false;
			this.dataGrid1.ReadOnly = true;
			this.dataGrid1.DataSource = dataSet1.Tables[0];
			this.dataGrid1.TableStyles.Add(TableStyle1);
			this.dataGrid1.Show();
			this.dataGrid1.MouseDown +=new MouseEventHandler(dataGrid1_MouseDown);
			this.dataGrid1.KeyDown +=new KeyEventHandler(dataGrid1_KeyDown);
			object OBJ = this;
			// OBJ is typed object because the ref argument must match the parameter type exactly;
			// the grip is given this form as the object it resizes.
			this.grip1.SetObjectToResize(ref OBJ);
			this.grip1.AdjustXShift = 0;
			this.grip1.AdjustYShift = 0;
			this.grip1.GotFocus +=new EventHandler (grip1_GotFocus);
			this.dataGrid1.MouseMove +=new MouseEventHandler(dataGrid1_MouseMove);
			this.dataGrid1.CurrentCellChanged +=new EventHandler(dataGrid1_CurrentCellChanged);
		}

		private void dataGrid1_MouseDown(object sender, MouseEventArgs e)
		{
			if ((MouseButtons.Left & e.Button)!=0)
			{
				DataGrid MySelf = (DataGrid)sender;
				DataGrid.HitTestInfo hti;
				hti = MySelf.HitTest(e.X, e.Y);
				if (hti.Type == DataGrid.HitTestType.Cell)
				{
					if (this.ParentDDButton != null)
					{
						// Column 1 is Book and column 0 is Author, so the first row yields "Book
						// title 99, Author name 1".
						this.ValueToSet = dataGrid1[hti.Row, 1].ToString() + ", " + dataGrid1[hti.Row, 0].ToString();
						this.ParentDDButton.RaiseEventNotify();
						this.ParentDDButton.HideDroppedForm();
					}
				}
			}
		}

		private void dataGrid1_KeyDown(object sender, KeyEventArgs e)
		{
			switch(e.KeyValue) 
			{
				case (int)Keys.Return:
					if (this.ParentDDButton != null)
					{
						this.ValueToSet = dataGrid1[dataGrid1.CurrentRowIndex, 1].ToString() + ", " + dataGrid1[dataGrid1.CurrentRowIndex, 0].ToString();
						this.ParentDDButton.RaiseEventNotify();
						this.ParentDDButton.HideDroppedForm();
					}
					e.Handled = true;
					break;
				case (int)Keys.Escape:
					if (this.ParentDDButton != null) this.ParentDDButton.HideDroppedForm();
					e.Handled = true;
					break;
				default:
					break;
			}//switch
		}

		private void grip1_GotFocus(object sender,EventArgs e)
		{
			// Sends focus back to the grid so Enter and Escape keep reaching dataGrid1_KeyDown.
			this.dataGrid1.Focus();
		}

		private void dataGrid1_MouseMove(object sender, MouseEventArgs e)
		{
			if (X == e.X & Y == e.Y) return;
			X = e.X; Y = e.Y;

			if(e.Button == MouseButtons.None)
			{
				DataGrid MySelf = (DataGrid)sender;
				DataGrid.HitTestInfo hti;
				hti = MySelf.HitTest(e.X, e.Y);
				// Nothing to do when the pointer is still on the highlighted row or on no row.
				if ((PrevRowSel == hti.Row) || (hti.Row == -1)) return;
				if (hti.Type == DataGrid.HitTestType.Cell)
				{
					// With no row tracked yet, row 0 is the one cleared, which matches SelectRow
					// highlighting row 0 in that state.
					if(PrevRowSel != InitRowSel) 
						this.dataGrid1.UnSelect(PrevRowSel);
					else
						this.dataGrid1.UnSelect(0);
					this.dataGrid1.Select(hti.Row);
					this.dataGrid1.CurrentRowIndex = hti.Row;
					PrevRowSel = hti.Row;
				}
			}
		}

		private void dataGrid1_CurrentCellChanged(object sender,EventArgs e)
		{
			if (PrevRowSel != InitRowSel)
				this.dataGrid1.UnSelect(PrevRowSel);
			else
				this.dataGrid1.UnSelect(0);
			
			// Keeps the highlight on the row that keyboard or mouse navigation made current.
			this.dataGrid1.Select(this.dataGrid1.CurrentRowIndex);
			PrevRowSel = this.dataGrid1.CurrentRowIndex;
		}

		public void SelectRow()
		{
			// Restores the highlight, on row 0 when no row has been tracked.
			if (PrevRowSel == InitRowSel)
				dataGrid1.Select(0);
			else
				dataGrid1.Select(PrevRowSel);
		}
	}
}
