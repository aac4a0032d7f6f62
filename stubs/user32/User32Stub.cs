// Stand-in for Windows' user32: the managed half of stubs/user32/libuser32.so, doing the work of the three
// entry points the demos call with WinForms. Compiled into the AlterS assembly, which registers it on load.
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AlterS
{
	internal static class User32Stub
	{
		private const int LB_FINDSTRING = 399, LB_ERR = -1;

		private delegate int PointFn(int hwnd, IntPtr point);
		private delegate int MessageFn(int hwnd, int msg, int wparam, IntPtr text);

		// Kept in static fields so the collector never frees what the native side calls.
		private static readonly PointFn caretPos = CaretPos, clientToScreen = ClientToScreen;
		private static readonly MessageFn sendMessage = SendMessage;

		[DllImport("user32")]
		private static extern void RegisterUser32Stub(PointFn caret, PointFn toScreen, MessageFn message);

		internal static void Register()
		{
			try { RegisterUser32Stub(caretPos, clientToScreen, sendMessage); }
			catch (DllNotFoundException) { }
			catch (EntryPointNotFoundException) { }
		}

		/// <summary>The caret of the focused text box, in its client coordinates.</summary>
		private static int CaretPos(int hwnd, IntPtr point)
		{
			TextBoxBase box = Focused() as TextBoxBase;
			if (box == null) return 0;
			Point p = box.GetPositionFromCharIndex(Math.Max(0, box.SelectionStart - 1));
			if (box.SelectionStart > 0)
				p.X += TextRenderer.MeasureText(box.Text.Substring(box.SelectionStart - 1, 1), box.Font, Size.Empty, TextFormatFlags.NoPadding).Width;
			Write(point, p);
			return 1;
		}

		private static Control Focused()
		{
			foreach (Form f in Application.OpenForms)
			{
				Control c = f;
				while (c is ContainerControl && ((ContainerControl)c).ActiveControl != null) c = ((ContainerControl)c).ActiveControl;
				if (c.Focused) return c;
			}
			return null;
		}

		private static int ClientToScreen(int hwnd, IntPtr point)
		{
			Control c = Control.FromHandle(new IntPtr(hwnd));
			if (c == null) return 0;
			Write(point, c.PointToScreen(new Point(Marshal.ReadInt32(point), Marshal.ReadInt32(point, 4))));
			return 1;
		}

		private static int SendMessage(int hwnd, int msg, int wparam, IntPtr text)
		{
			ListBox box = Control.FromHandle(new IntPtr(hwnd)) as ListBox;
			if (box == null || msg != LB_FINDSTRING) return LB_ERR;
			return box.FindString(Marshal.PtrToStringAnsi(text), wparam);
		}

		private static void Write(IntPtr point, Point p)
		{
			Marshal.WriteInt32(point, p.X);
			Marshal.WriteInt32(point, 4, p.Y);
		}
	}
}
