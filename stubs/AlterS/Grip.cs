// Stand-in for the vendor's drop-down button library: a small square that resizes a form by dragging.
using System;
using System.Drawing;
using System.Windows.Forms;
using Dir = AlterS.GripEnum.GripResizeDirection;

namespace AlterS
{
	public class Grip : Control
	{
		public int AdjustXShift;
		public int AdjustYShift;
		public bool AutoAdjustPosition;
		public GripEnum.EdgeStyles EdgeStyle;
		public GripEnum.GripStyles Style;
		private Dir resizeDirection;
		private Control target;
		private Point downAt;
		private Rectangle downBounds;

		public Dir ResizeDirection
		{
			get { return resizeDirection; }
			set
			{
				resizeDirection = value;
				Cursor = AtTop() == AtLeft() ? Cursors.SizeNWSE : Cursors.SizeNESW;
				AdjustPosition();
			}
		}

		private bool AtTop() { return resizeDirection == Dir.grdTopLeft || resizeDirection == Dir.grdTopRight; }
		private bool AtLeft() { return resizeDirection == Dir.grdTopLeft || resizeDirection == Dir.grdBottomLeft; }

		public void SetObjectToResize(ref object o)
		{
			target = o as Control;
		}

		/// <summary>Keeps the grip in its corner of the parent, on top of the other controls.</summary>
		private void AdjustPosition()
		{
			if (!AutoAdjustPosition || Parent == null) return;
			Size s = Parent.ClientSize;
			Location = new Point(AtLeft() ? AdjustXShift : s.Width - Width - AdjustXShift,
				AtTop() ? AdjustYShift : s.Height - Height - AdjustYShift);
			BringToFront();
		}

		protected override void OnParentChanged(EventArgs e)
		{
			base.OnParentChanged(e);
			// Layout follows every resize of the parent, and its auto-scaling too.
			if (Parent != null) Parent.Layout += delegate { AdjustPosition(); };
			AdjustPosition();
		}

		protected override void OnMouseDown(MouseEventArgs e)
		{
			base.OnMouseDown(e);
			if (e.Button != MouseButtons.Left || target == null) return;
			downAt = Control.MousePosition;
			downBounds = target.Bounds;
			Capture = true;
		}

		protected override void OnMouseMove(MouseEventArgs e)
		{
			base.OnMouseMove(e);
			if (Capture && target != null && e.Button == MouseButtons.Left) DragTo(Control.MousePosition);
		}

		/// <summary>Resizes the target from the grip's corner by the distance the mouse moved since the press.</summary>
		private void DragTo(Point screenPoint)
		{
			int dx = screenPoint.X - downAt.X, dy = screenPoint.Y - downAt.Y;
			Rectangle r = downBounds;
			if (AtLeft()) { r.X += dx; r.Width -= dx; } else r.Width += dx;
			if (AtTop()) { r.Y += dy; r.Height -= dy; } else r.Height += dy;
			target.Bounds = r;
		}

		protected override void OnMouseUp(MouseEventArgs e)
		{
			Capture = false;
			base.OnMouseUp(e);
		}

		protected override void OnPaint(PaintEventArgs e)
		{
			base.OnPaint(e);
			if (Style == GripEnum.GripStyles.SizeGrip || Style == GripEnum.GripStyles.Triangle)
				ControlPaint.DrawSizeGrip(e.Graphics, BackColor, ClientRectangle);
			if (EdgeStyle != GripEnum.EdgeStyles.None && EdgeStyle != GripEnum.EdgeStyles.egsHide)
				ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
		}
	}
}
