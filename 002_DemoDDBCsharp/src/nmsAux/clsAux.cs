/*
 * Sets a grip's resize corner from a drop-direction bit mask using pairs of bits: 2 with 4, 1 with
 * 4, 1 with 8, and 2 with 8. Checks run in that order and a later match overwrites an earlier one,
 * so 6 gives grdBottomLeft but 15 ends at grdBottomRight. A mask with no matching pair leaves
 * ResizeDirection unchanged.
 */
using AlterS;

namespace nmsAux
{
	public class clsAux
	{
		public clsAux() { }

		public void ChangeGripPosition(AlterS.Grip g, int CurentDropDirection)
		{
			if( ((CurentDropDirection & 2) != 0) & 
				((CurentDropDirection & 4) != 0))
				g.ResizeDirection = AlterS.GripEnum.GripResizeDirection.grdBottomLeft;
			if( ((CurentDropDirection & 1) != 0) & 
				((CurentDropDirection & 4) != 0))
				g.ResizeDirection = AlterS.GripEnum.GripResizeDirection.grdTopLeft;
			if( ((CurentDropDirection & 1) != 0) & 
				((CurentDropDirection & 8) != 0))
				g.ResizeDirection = AlterS.GripEnum.GripResizeDirection.grdTopRight;
			if( ((CurentDropDirection & 2) != 0) & 
				((CurentDropDirection & 8) != 0))
				g.ResizeDirection = AlterS.GripEnum.GripResizeDirection.grdBottomRight;
		}
	}//--class
}
