Option Strict On
Option Explicit On 
Public Class frmDialog

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    Public aux As AlterS.DDButton
    '//////////////////////////////////////////////////
    '//passthrue to the aux.ddb object the keys pressed
    '//that's the key... If using a Grid, you must send aux.ddb
    '//the arrows keys to change the rowindex.
    '//This is a feature provided by the DataDropDownList instance.
    '//that's the key to make a Grid work.
    '//if no grid or not K.B. accessible control inside, put no code here other than calling;MyBase.WndProc 
    '//--------------------------------------------------
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' aux is Nothing until assigned; until then nothing is forwarded.
        If aux Is Nothing = False Then
            ' The extra parentheses pass a copy of the message, so PMSG cannot change what
            ' MyBase.WndProc receives below.
            aux.PMSG((m))
        End If
        MyBase.WndProc(m)
    End Sub
End Class
