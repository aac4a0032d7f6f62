''' <summary>
''' Helpers shared by the drop-down controls, and the Windows user32 functions AutoComplete calls.
''' </summary>
Module modAux

    Public Structure POINTAPI
        Public x As Integer
        Public y As Integer
    End Structure

    Public Declare Function GetCaretPos Lib "user32" (ByRef lpPoint As POINTAPI) As Integer
    Public Declare Function ClientToScreen Lib "user32" (ByVal hwnd As Integer, ByRef lpPoint As POINTAPI) As Integer

    ''' <summary>
    ''' Moves the grip to the corner that fits the drop direction.
    ''' </summary>
    Public Sub ChangeGripPosition(ByVal g As AlterS.Grip, ByVal DropDirection As Short)
        Dim aux As New nmsAux.clsAux
        aux.ChangeGripPosition(g, DropDirection)
    End Sub

End Module
