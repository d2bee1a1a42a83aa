Partial Class RichTextBoxPrintCtrl

#Region "Design Help & Edit Context"

    Private WithEvents hpHelp As System.Windows.Forms.HelpProvider 'Help Provider

    Private Sub InitializeComponent()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        Me.ResumeLayout(False)
    End Sub
#End Region

End Class
