<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckBox
    Inherits System.Windows.Forms.CheckBox

    Friend WithEvents ttToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not (components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Me.ttToolTip = New System.Windows.Forms.ToolTip(components)
        Me.hpHelp = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'ttToolTip
        '
        Me.ttToolTip.OwnerDraw = True
        Me.ResumeLayout(False)

    End Sub

End Class
