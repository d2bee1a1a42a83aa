<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataField
    Inherits System.Windows.Forms.TextBox

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.errpError = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.dttTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ttToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.dttDate = New System.Windows.Forms.Timer(Me.components)
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        CType(Me.errpError, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'errpError
        '
        Me.errpError.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errpError.DataMember = ""
        '
        'dttTimer
        '
        Me.dttTimer.Interval = 500
        '
        'ttToolTip
        '
        Me.ttToolTip.OwnerDraw = True
        '
        'dttDate
        '
        Me.dttDate.Interval = 500
        '
        'DataField
        '
        CType(Me.errpError, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents errpError As System.Windows.Forms.ErrorProvider
    Friend WithEvents dttTimer As System.Windows.Forms.Timer
    Friend WithEvents ttToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents dttDate As System.Windows.Forms.Timer
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider

End Class
