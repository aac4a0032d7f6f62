' Draws a clickable link as three stacked lines in Picture1 and underlines whichever line the
' mouse is over. Load measures the text height that DrawTxt needs for spacing, so Load has to run
' before the first paint. A click closes the parent drop-down, if there is one, and opens the link
' in a browser.
Option Explicit On 

Imports System.Drawing

Public Class frmAdvert
    Inherits System.Windows.Forms.Form

    Const conCompName = "www.vendor.example"
    Public ParentDDButton
    Dim ItmUnderl%
    Dim fntR As Font, fntU As Font
    Dim LW%, LH%

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Code added for demonstration "

    '   The code below is added for demonstration purposes and it
    '   is not required for the button to work.

    Public Sub PutText(ByRef g As Graphics, ByVal str$, ByVal X&, ByVal Y&, ByRef clr As Color, ByRef f As Font)
        ' A new brush is made for each colour and disposed right after drawing.
        Dim br As SolidBrush
        br = New SolidBrush(clr)
        g.DrawString(str, f, br, X, Y)
        br.Dispose()
    End Sub

    Private Sub DrawTxt(ByRef g As Graphics)
        Dim X&, Y&, D&, I%
        Dim Hr As Integer
        Dim f As Font

        Hr = CInt(Me.Font.Size)
        ' The three lines split the leftover height into four equal gaps. For example, Height 90
        ' and LH 14 give D = 12, so the lines start at Y = 12, 38 and 64.
        D = (Picture1.Height - 3 * LH) / 4

        Y = D
        For I = 1 To 3
            If I = ItmUnderl Then f = fntU Else f = fntR
            ' Only the middle line is indented twice as far, measured in units of the font size.
            If I = 2 Then X = 4 * Hr Else X = 2 * Hr

            PutText(g, conCompName, X, Y, Color.Yellow, f)
            ' The red copy is drawn one pixel down and right over the yellow one, which gives a
            ' shadow effect.
            PutText(g, conCompName, X + 1, Y + 1, Color.Red, f)
            Y = Y + D + LH
        Next
    End Sub

    Private Sub Picture1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Picture1.MouseMove
        Dim Y1 As Single
        ' Y1 is the pointer's position in units of one third of the height. At e.Y = 0 it stays 0.
        If e.Y Then Y1 = e.Y / Picture1.Height * 3
        Y1 = IIf(CInt(Y1) > Y1, CInt(Y1) - 1, CInt(Y1))
        ' The picture is repainted only when the line under the pointer changes.
        If ItmUnderl <> CInt(Y1) + 1 Then
            ItmUnderl = CInt(Y1) + 1
            Picture1.Invalidate()
        End If

    End Sub

    Private Sub Picture1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Picture1.Click
        Dim IEOb
        On Error Resume Next

        ' ParentDDButton is late-bound, so HideDroppedForm is resolved at run time.
        If Not ParentDDButton Is Nothing Then ParentDDButton.HideDroppedForm()

        IEOb = CreateObject("InternetExplorer.Application")  ' create the IE object
        If Err.Number Then
            MsgBox("Failed to launch Internet Explorer! " & Err.Number & " " & Err.Description, vbExclamation)
        End If
        IEOb.Visible = True
        IEOb.Navigate2(conCompName)

    End Sub

    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
        DrawTxt(e.Graphics)

    End Sub

    Private Sub frmAdvert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sz As New SizeF
        Dim g As Graphics

        fntU = New Font(Me.Font, FontStyle.Underline)
        fntR = New Font(Me.Font, FontStyle.Regular)

        g = Me.CreateGraphics
        sz = g.MeasureString(conCompName, fntR)
        LW = CInt(sz.Width)
        LH = CInt(sz.Height)
        g.Dispose()

    End Sub

#End Region
 
End Class
