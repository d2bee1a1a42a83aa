<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TreeView
    Inherits System.Windows.Forms.TreeView

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing the container also disposes the tooltip created with it. The base Dispose
        ' sits in Finally, so the window handle is released even when that throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ttToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.hpHelp = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'ttToolTip
        '
        Me.ttToolTip.OwnerDraw = True
        '
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ttToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider

End Class
