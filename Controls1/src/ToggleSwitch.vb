''' <summary>
''' A two-state switch: a CheckBox without the indeterminate state, drawn as a track with a knob
''' that sits left when off and right when on.
''' </summary>
Public Class ToggleSwitch
    Inherits Controls1.CheckBox

    Public Sub New()
        MyBase.New()
        Me.ThreeState = False
    End Sub

    Public Sub New(ByVal oParent As Control)
        MyBase.New(oParent)
        Me.ThreeState = False
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' CheckBox's settings dialog switches ThreeState on; a switch keeps two states.
        Me.ThreeState = False
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        ' The track covers the check glyph at the left edge, 13 px high like the glyph.
        Dim nTop As Integer = (Me.Height - 13) \ 2
        Using oBack As New SolidBrush(Me.BackColor), oTrack As New SolidBrush(If(Me.Checked, Color.SeaGreen, Color.Gray)), oKnob As New SolidBrush(Color.White)
            e.Graphics.FillRectangle(oBack, 0, nTop, 15, 13)
            e.Graphics.FillRectangle(oTrack, 0, nTop + 2, 15, 9)
            e.Graphics.FillEllipse(oKnob, If(Me.Checked, 5, 0), nTop + 1, 10, 10)
        End Using
    End Sub

End Class
