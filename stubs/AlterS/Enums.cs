// Stand-in for the vendor's drop-down button library: the enums the demos name, and no others.
using System;

namespace AlterS
{
	public static class DDBEnum
	{
		/// <summary>Members up to ddbNoSizeChanging keep the form's width, those up to ddbAutoWidth make it at
		/// least the anchor's width, the rest give it the anchor's width.</summary>
		public enum ddbAdjustWidth
		{
			ddbAdjustNo, DDBAdjust_DoNothing, ddbAdjustWidthNone, ddbDoNotAdjustWidth, ddbNoSizeChanging,
			ddbAdjForSmallestWidth, ddbMakeFormNoLessThanDDButton, ddbAutoWidth,
			Adjust, AlwaysAdjust, OnFormShow, ddbAdjustBoth, ddbAdjustWidthToRect, ddbUseSameWidth, dddbMatchWidth
		}

		/// <summary>Every style draws the same down arrow.</summary>
		public enum ddbArrowStyle
		{
			ddbArrow, AlwaysVisible, Buttony, DDBAS_Standard, cuttedOnChar, ddbArrowDown, ddbArrowDownHalf, ddbArrowFlat,
			ddbArwNormal, ddbDefault, ddbDownArrow, ddbDownArrowBitmap, ddbLoweredLine, ddbMiniArrow1, ddbNormal,
			ddbStandardArrow, ddbStyleXP, rectangled
		}

		/// <summary>Members up to simple draw a flat button, the others a raised one.</summary>
		public enum ddbButtonStyle
		{
			ddbFlat, ddbNotSunkenBorderButton, ddbFlatButton, FlatForButtonsWithoutText, ddbEmpty, simple,
			Bold, DDBBS_Standard, ddStandardStyle, ddbBorderStandard, ddbDoNotIncludeBorders, ddbNormal, ddbPushButton,
			ddbRightOnly, ddbStyleTextBoxButtonRight
		}

		/// <summary>Bit 1: the form is aligned on the anchor's right edge; bit 2: it tries above first.</summary>
		public enum ddbPointToBind
		{
			Bind_Auto = 0, BottomLeft = 4, DDBBP_BottomLeft = 8, ddbBindBottomLeft = 12, ddbBindOnBottomLeft = 16,
			ddbBindToBottomLeft = 20, ddbCurrentPositionOfControl = 24, ddbPositionBottomLeft = 28,
			BottomRight = 1, ddbBottomRight = 5, ddbButtonRight = 9, ddbDownRight = 13,
			ddbBindOnTopLeft = 2, ddbNorthWest = 6, ddbTopLeft = 10, ddbTopLeftInternalBottomLeft = 14,
			ddbNorthEast = 3
		}
	}

	public static class GripEnum
	{
		[Flags]
		public enum EdgeStyles
		{
			None = 0, Right = 1, Bottom = 2, ResizeButton_RoundedRightBottom = 4, SizableCorner = 8, ege3D = 16,
			egsHide = 32, ggEdgeStyleMirrorRight = 64
		}

		/// <summary>The corner the grip resizes from; every other member is bottom-right.</summary>
		public enum GripResizeDirection
		{
			grdBottomRight, grdBottomLeft, grdTopLeft, grdTopRight, Both, BottomRight, HorizontAndVert, SEDirection,
			ggGripNoLimits, gripResizeBoth
		}

		public enum GripStyles
		{
			Classic, Flat, SemiTransparent, SizeGrip, Triangle, ggGripStyleSimple, grsCtrBotRight
		}
	}
}
