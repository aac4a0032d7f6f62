// Stand-in for the vendor's drop-down button library: the drop-down button, written from its callers in the demos.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;

namespace AlterS
{
	public class DDButton : UserControl, IMessageFilter
	{
		public delegate void NotifyEventHandler(ref DDButton sender);
		public delegate void BeforeDropDownEventHandler(ref DDButton sender, short DropDirection);
		public delegate void AfterDropDownEventHandler(ref DDButton sender, short DropDirection);
		public delegate void AfterFormResizeEventHandler(ref DDButton sender, short DropDirection);
		public delegate void AfterHideEventHandler(ref DDButton sender);
		public delegate void OnThemeChangedEventHandler(ref DDButton sender, bool IsClassicalStyle);
		public delegate void ResizeEventHandler(object sender, EventArgs e);

		public event NotifyEventHandler Notify;
		public event BeforeDropDownEventHandler BeforeDropDown;
		public event AfterDropDownEventHandler AfterDropDown;
		public event AfterFormResizeEventHandler AfterFormResize;
		public event AfterHideEventHandler AfterHide;
		public event OnThemeChangedEventHandler OnThemeChanged;
		public new event ResizeEventHandler Resize;

		public DDBEnum.ddbAdjustWidth AdjustWidthOfDroppedForm;
		public DDBEnum.ddbArrowStyle ArrowStyle;
		public DDBEnum.ddbPointToBind BindPosition;
		public bool AutoHideOnLastTab;
		public bool IsFormActiveAfterDrop;
		public Keys KeyHide = Keys.Escape;
		public Keys KeyShow = Keys.Return;

		private DDBEnum.ddbButtonStyle buttonStyle;
		private int dockPaddingRightInternal;
		private bool enableDrawText, isContainer = true, allowFocus, autoSize, supportXPStyle, activeWanted;
		private Form form;
		private Control parentControl, returnFocusTo;
		private short direction;

		static DDButton()
		{
			User32Stub.Register();
		}

		public DDButton()
		{
			// The demos size their user controls to the button on every resize, so auto-scaling leaves its size alone.
			SetStyle(ControlStyles.ResizeRedraw | ControlStyles.Selectable | ControlStyles.FixedWidth | ControlStyles.FixedHeight, true);
			TabStop = false;
			Application.AddMessageFilter(this);
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing) Application.RemoveMessageFilter(this);
			base.Dispose(disposing);
		}

		/// <summary>The dropped form; typed object because VB callers bind to it late.</summary>
		public object RefToFrmToDrop { get { return form; } }

		public DDBEnum.ddbButtonStyle ButtonStyle { get { return buttonStyle; } set { buttonStyle = value; Invalidate(); } }
		public bool EnableDrawText { get { return enableDrawText; } set { enableDrawText = value; Invalidate(); } }
		public bool IsContainer { get { return isContainer; } set { isContainer = value; PerformLayout(); Invalidate(); } }
		public int DockPaddingRightInternal { get { return dockPaddingRightInternal; } set { dockPaddingRightInternal = value; PerformLayout(); } }
		public int InternalHeight { get { return ClientSize.Height; } set { ClientSize = new Size(ClientSize.Width, value); } }
		/// <summary>The client width left of the drop button.</summary>
		public int InternalWidth { get { return ClientSize.Width - RightRoom; } set { ClientSize = new Size(value + RightRoom, ClientSize.Height); } }
		public bool IsClassicalStyle { get { return !(supportXPStyle && Application.RenderWithVisualStyles); } }

		public bool AllowFocusAndProcessKeyMessages
		{
			get { return allowFocus; }
			set { allowFocus = value; TabStop = value; }
		}

		public bool SupportXPStyle
		{
			get { return supportXPStyle; }
			set
			{
				if (supportXPStyle == value) return;
				supportXPStyle = value;
				RaiseThemeChanged();
			}
		}

		/// <summary>True makes the height follow the font, like a combo box.</summary>
		[Browsable(true)]
		public override bool AutoSize
		{
			get { return autoSize; }
			set { autoSize = value; if (value) Height = 0; }
		}

		[Browsable(true), EditorBrowsable(EditorBrowsableState.Always)]
		public override string Text { get { return base.Text; } set { base.Text = value; Invalidate(); } }

		private int ArrowWidth { get { return SystemInformation.VerticalScrollBarWidth; } }
		private int RightRoom { get { return isContainer ? ArrowWidth + dockPaddingRightInternal : 0; } }

		private Rectangle ArrowRect
		{
			get
			{
				Rectangle r = ClientRectangle;
				return isContainer ? new Rectangle(r.Right - ArrowWidth, 0, ArrowWidth, r.Height) : r;
			}
		}

		private bool Dropped { get { return form != null && form.Visible; } }

		private void RaiseThemeChanged()
		{
			DDButton me = this;
			if (OnThemeChanged != null) OnThemeChanged(ref me, IsClassicalStyle);
		}

		public void SetFormToDrop(Form f)
		{
			form = f;
			f.Hide();
			f.ShowInTaskbar = false;
			f.StartPosition = FormStartPosition.Manual;
			f.KeyPreview = true;
			FieldInfo field = f.GetType().GetField("ParentDDButton");
			if (field != null) field.SetValue(f, this);
			else
			{
				PropertyInfo prop = f.GetType().GetProperty("ParentDDButton");
				if (prop != null) prop.SetValue(f, this, null);
			}
			f.Deactivate += FormDeactivate;
			f.Activated += FormActivated;
			f.SizeChanged += FormSizeChanged;
			f.KeyDown += FormKeyDown;
		}

		public void SetParentControl(Control c)
		{
			parentControl = c;
		}

		public void SetObjectToReturnFocus(ref Control c)
		{
			returnFocusTo = c;
		}

		public void RaiseEventNotify()
		{
			DDButton me = this;
			if (Notify != null) Notify(ref me);
		}

		/// <summary>Shows the form next to the button (X and Y both 0) or with its top-left at screen point (X, Y),
		/// above Y - H when it does not fit below.</summary>
		public void DropDown(int X, int Y, int H)
		{
			if (form == null) return;
			Rectangle anchor = RectangleToScreen(ClientRectangle);
			if (parentControl != null) anchor = Rectangle.Union(anchor, parentControl.RectangleToScreen(parentControl.ClientRectangle));
			bool atButton = X == 0 && Y == 0;
			if (atButton && AdjustWidthOfDroppedForm >= DDBEnum.ddbAdjustWidth.Adjust) form.Width = anchor.Width;
			else if (atButton && AdjustWidthOfDroppedForm >= DDBEnum.ddbAdjustWidth.ddbAdjForSmallestWidth) form.Width = Math.Max(form.Width, anchor.Width);
			if (!atButton) anchor = new Rectangle(X, Y - H, 0, H);
			Rectangle area = Screen.FromRectangle(anchor).WorkingArea;
			bool right = atButton && ((int)BindPosition & 1) != 0;
			bool fitsBelow = anchor.Bottom + form.Height <= area.Bottom;
			bool above = atButton && ((int)BindPosition & 2) != 0 ? anchor.Top - form.Height >= area.Top || !fitsBelow : !fitsBelow;
			direction = (short)((above ? 1 : 2) | (right ? 4 : 8));
			DDButton me = this;
			if (BeforeDropDown != null) BeforeDropDown(ref me, direction);
			form.Owner = FindForm();
			activeWanted = IsFormActiveAfterDrop;
			// Placed again once shown, since a form may be auto-scaled when it first loads.
			for (int pass = 0; pass < 2; pass++)
			{
				form.Location = new Point(right ? anchor.Right - form.Width : anchor.Left, above ? anchor.Top - form.Height : anchor.Bottom);
				form.Show();
			}
			if (activeWanted) form.Activate();
			else FocusInOwner(parentControl);
			Invalidate();
			if (AfterDropDown != null) AfterDropDown(ref me, direction);
		}

		public void HideDroppedForm()
		{
			if (form == null) return;
			form.Hide();
			Invalidate();
			ReturnFocusToParentControl();
			DDButton me = this;
			if (AfterHide != null) AfterHide(ref me);
		}

		public void ReturnFocusToParentControl()
		{
			activeWanted = false;
			FocusInOwner(returnFocusTo ?? this);
		}

		private void FocusInOwner(Control c)
		{
			Form owner = FindForm();
			if (owner != null) owner.Activate();
			if (c != null) c.Focus();
		}

		public void SetDroppedFormAsActive()
		{
			if (!Dropped) return;
			activeWanted = true;
			form.Activate();
		}

		/// <summary>A host form forwards its messages: a move, size or deactivation of it hides the form.</summary>
		public void PMSG(ref Message m)
		{
			const int WM_MOVE = 3, WM_SIZE = 5, WM_ACTIVATE = 6;
			bool deactivated = m.Msg == WM_ACTIVATE && ((int)(long)m.WParam & 0xFFFF) == 0 && form != null && m.LParam != form.Handle;
			if (Dropped && (m.Msg == WM_MOVE || m.Msg == WM_SIZE || deactivated)) HideDroppedForm();
		}

		private void FormActivated(object sender, EventArgs e)
		{
			// A form dropped without activation hands the keyboard back to the parent control.
			if (!activeWanted) FocusInOwner(parentControl);
		}

		private void FormDeactivate(object sender, EventArgs e)
		{
			// A click on this button itself is left to the button, which toggles the form.
			if (activeWanted && Dropped && !RectangleToScreen(ClientRectangle).Contains(Control.MousePosition)) HideDroppedForm();
		}

		private void FormSizeChanged(object sender, EventArgs e)
		{
			DDButton me = this;
			if (Dropped && AfterFormResize != null) AfterFormResize(ref me, direction);
		}

		private void FormKeyDown(object sender, KeyEventArgs e)
		{
			if (allowFocus && e.KeyCode == KeyHide && Dropped) { HideDroppedForm(); e.Handled = true; }
		}

		/// <summary>A mouse button press outside the dropped form and this button hides the form; with
		/// AutoHideOnLastTab, Tab on the dropped form's last control hides it.</summary>
		public bool PreFilterMessage(ref Message m)
		{
			const int WM_LBUTTONDOWN = 0x201, WM_RBUTTONDOWN = 0x204, WM_MBUTTONDOWN = 0x207;
			if ((m.Msg == WM_LBUTTONDOWN || m.Msg == WM_RBUTTONDOWN || m.Msg == WM_MBUTTONDOWN) && Dropped)
			{
				Control at = Control.FromChildHandle(m.HWnd);
				if (at != null && at.FindForm() != form && at != this && !Contains(at)) HideDroppedForm();
				return false;
			}
			if (m.Msg != 0x100 || (Keys)(int)(long)m.WParam != Keys.Tab || !AutoHideOnLastTab || !Dropped) return false;
			Control c = Control.FromHandle(m.HWnd);
			if (c == null || c.FindForm() != form || Control.ModifierKeys == Keys.Shift) return false;
			for (Control n = form.GetNextControl(c, true); n != null; n = form.GetNextControl(n, true))
				if (n.CanSelect && n.TabStop) return false;
			HideDroppedForm();
			return true;
		}

		private void Toggle()
		{
			if (Dropped) HideDroppedForm();
			else DropDown(0, 0, 0);
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (allowFocus) Focus();
			if (e.Button == MouseButtons.Left && ArrowRect.Contains(e.Location)) Toggle();
		}

		protected override bool IsInputKey(Keys keyData)
		{
			return (allowFocus && (keyData == KeyShow || keyData == KeyHide)) || base.IsInputKey(keyData);
		}

		protected override void OnKeyDown(KeyEventArgs e)
		{
			base.OnKeyDown(e);
			if (!allowFocus) return;
			if (e.KeyCode == KeyShow && !Dropped) DropDown(0, 0, 0);
			else if (e.KeyCode == KeyHide && Dropped) HideDroppedForm();
		}

		protected override void OnHandleCreated(EventArgs e)
		{
			base.OnHandleCreated(e);
			RaiseThemeChanged();
		}

		protected override void SetBoundsCore(int x, int y, int width, int height, BoundsSpecified specified)
		{
			if (autoSize) height = Font.Height + 8;
			base.SetBoundsCore(x, y, width, height, specified);
		}

		protected override void OnFontChanged(EventArgs e)
		{
			base.OnFontChanged(e);
			if (autoSize) Height = 0;
		}

		protected override void OnResize(EventArgs e)
		{
			base.OnResize(e);
			if (Resize != null) Resize(this, e);
		}

		protected override void OnLayout(LayoutEventArgs e)
		{
			if (isContainer && DockPadding.Right != RightRoom) DockPadding.Right = RightRoom;
			base.OnLayout(e);
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			Rectangle r = ArrowRect;
			ButtonState state = Dropped ? ButtonState.Pushed : buttonStyle <= DDBEnum.ddbButtonStyle.simple ? ButtonState.Flat : ButtonState.Normal;
			ControlPaint.DrawButton(e.Graphics, r, state);
			int cx = r.Left + r.Width / 2, cy = r.Top + r.Height / 2;
			e.Graphics.FillPolygon(SystemBrushes.ControlText, new Point[] { new Point(cx - 4, cy - 2), new Point(cx + 4, cy - 2), new Point(cx, cy + 2) });
			if (!enableDrawText || !isContainer) return;
			Rectangle t = new Rectangle(DockPadding.Left, 0, r.Left - DockPadding.Left, ClientSize.Height);
			TextRenderer.DrawText(e.Graphics, Text, Font, t, ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
		}
	}
}
