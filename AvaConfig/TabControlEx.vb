''' <summary>
''' Tab control that, only in the designer, fills its tabs in alternating grays and frames the
''' selected tab in white; at run time it stops after the base painting.
''' </summary>
Public Class TabControlEx
    Inherits TabControl
    Public Sub New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer, True)
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        If Me.DesignMode = False Then Return

        Dim brsTab As New SolidBrush(Color.Blue)
        Dim penTab As New Pen(Color.White, 2)

        For intLoop As Integer = 0 To Me.TabCount - 1
            ' Odd indexes give nonzero, so tab 3 is gray and tab 4 dark gray.
            If (intLoop And 1) Then

                brsTab.Color = Color.Gray
            Else

                brsTab.Color = Color.DarkGray
            End If

            e.Graphics.FillRectangle(brsTab, GetTabRect(intLoop))

            If intLoop = Me.SelectedIndex Then
                e.Graphics.DrawRectangle(penTab, GetTabRect(intLoop))
            End If
        Next
    End Sub
End Class
