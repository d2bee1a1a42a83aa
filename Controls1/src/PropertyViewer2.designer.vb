<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PropertyViewer2
	Inherits System.Windows.Forms.Form

	'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.frProperties = New Controls1.Frame()
        Me.prgProperties = New System.Windows.Forms.PropertyGrid()
        Me.frTabPage = New Controls1.Frame()
        Me.pbCut = New Controls1.PushButton()
        Me.pbDelete = New Controls1.PushButton()
        Me.pbCopy = New Controls1.PushButton()
        Me.frProperties.SuspendLayout()
        Me.frTabPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'frProperties
        '
        Me.frProperties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frProperties.BackColor = System.Drawing.SystemColors.Control
        Me.frProperties.Controls.Add(Me.prgProperties)
        Me.frProperties.Cursor = System.Windows.Forms.Cursors.Default
        Me.frProperties.Editable = False
        Me.frProperties.FitToGrid = False
        Me.frProperties.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frProperties.FixLanguage = False
        Me.frProperties.Glass = False
        Me.frProperties.Location = New System.Drawing.Point(10, 103)
        Me.frProperties.Mark = False
        Me.frProperties.Name = "frProperties"
        Me.frProperties.Root = False
        Me.frProperties.Size = New System.Drawing.Size(345, 282)
        Me.frProperties.TabIndex = 3
        Me.frProperties.TabStop = False
        '
        'prgProperties
        '
        Me.prgProperties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prgProperties.LineColor = System.Drawing.SystemColors.ControlDark
        Me.prgProperties.Location = New System.Drawing.Point(6, 15)
        Me.prgProperties.Name = "prgProperties"
        Me.prgProperties.Size = New System.Drawing.Size(335, 261)
        Me.prgProperties.TabIndex = 0
        '
        'frTabPage
        '
        Me.frTabPage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.frTabPage.Controls.Add(Me.pbCut)
        Me.frTabPage.Controls.Add(Me.pbDelete)
        Me.frTabPage.Controls.Add(Me.pbCopy)
        Me.frTabPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.frTabPage.Editable = False
        Me.frTabPage.FitToGrid = False
        Me.frTabPage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frTabPage.FixLanguage = False
        Me.frTabPage.Glass = False
        Me.frTabPage.Location = New System.Drawing.Point(10, 12)
        Me.frTabPage.Mark = False
        Me.frTabPage.Name = "frTabPage"
        Me.frTabPage.Root = False
        Me.frTabPage.Size = New System.Drawing.Size(345, 85)
        Me.frTabPage.TabIndex = 2
        Me.frTabPage.TabStop = False
        '
        'pbCut
        '
        Me.pbCut.ButtonType = Controls1.PushButton.eButtonType.DEFAULT
        Me.pbCut.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCut.Editable = False
        Me.pbCut.File = Nothing
        Me.pbCut.FitToGrid = False
        Me.pbCut.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCut.FixLanguage = False
        Me.pbCut.HelpKeyword = Nothing
        Me.pbCut.HelpNamespace = Nothing
        Me.pbCut.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCut.HelpString = Nothing
        Me.pbCut.Location = New System.Drawing.Point(175, 48)
        Me.pbCut.Mark = False
        Me.pbCut.Name = "pbCut"
        Me.pbCut.Picture = Controls1.PushButton.ePicture.None
        Me.pbCut.Report = Nothing
        Me.pbCut.ShowHelp = False
        Me.pbCut.Size = New System.Drawing.Size(160, 23)
        Me.pbCut.TabIndex = 7
        Me.pbCut.Text = "Ausschneiden"
        Me.pbCut.ToolTipText = ""
        Me.pbCut.TransparentColor = "#D4D0C8"
        Me.pbCut.UseVisualStyleBackColor = False
        Me.pbCut.Valence = 0
        '
        'pbDelete
        '
        Me.pbDelete.ButtonType = Controls1.PushButton.eButtonType.DEFAULT
        Me.pbDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbDelete.Editable = False
        Me.pbDelete.File = Nothing
        Me.pbDelete.FitToGrid = False
        Me.pbDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDelete.FixLanguage = False
        Me.pbDelete.HelpKeyword = Nothing
        Me.pbDelete.HelpNamespace = Nothing
        Me.pbDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDelete.HelpString = Nothing
        Me.pbDelete.Location = New System.Drawing.Point(9, 19)
        Me.pbDelete.Mark = False
        Me.pbDelete.Name = "pbDelete"
        Me.pbDelete.Picture = Controls1.PushButton.ePicture.None
        Me.pbDelete.Report = Nothing
        Me.pbDelete.ShowHelp = False
        Me.pbDelete.Size = New System.Drawing.Size(326, 23)
        Me.pbDelete.TabIndex = 5
        Me.pbDelete.Text = "Entfernen"
        Me.pbDelete.ToolTipText = ""
        Me.pbDelete.TransparentColor = "#D4D0C8"
        Me.pbDelete.UseVisualStyleBackColor = False
        Me.pbDelete.Valence = 0
        '
        'pbCopy
        '
        Me.pbCopy.ButtonType = Controls1.PushButton.eButtonType.DEFAULT
        Me.pbCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCopy.Editable = False
        Me.pbCopy.File = Nothing
        Me.pbCopy.FitToGrid = False
        Me.pbCopy.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCopy.FixLanguage = False
        Me.pbCopy.HelpKeyword = Nothing
        Me.pbCopy.HelpNamespace = Nothing
        Me.pbCopy.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCopy.HelpString = Nothing
        Me.pbCopy.Location = New System.Drawing.Point(9, 48)
        Me.pbCopy.Mark = False
        Me.pbCopy.Name = "pbCopy"
        Me.pbCopy.Picture = Controls1.PushButton.ePicture.None
        Me.pbCopy.Report = Nothing
        Me.pbCopy.ShowHelp = False
        Me.pbCopy.Size = New System.Drawing.Size(160, 23)
        Me.pbCopy.TabIndex = 6
        Me.pbCopy.Text = "Kopieren"
        Me.pbCopy.ToolTipText = ""
        Me.pbCopy.TransparentColor = "#D4D0C8"
        Me.pbCopy.UseVisualStyleBackColor = False
        Me.pbCopy.Valence = 0
        '
        'PropertyViewer2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 397)
        Me.Controls.Add(Me.frProperties)
        Me.Controls.Add(Me.frTabPage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "PropertyViewer2"
        Me.Text = "PropertyViewer2"
        Me.frProperties.ResumeLayout(False)
        Me.frTabPage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frProperties As Controls1.Frame
    Friend WithEvents prgProperties As System.Windows.Forms.PropertyGrid
    Friend WithEvents frTabPage As Controls1.Frame
    Friend WithEvents pbCut As Controls1.PushButton
    Friend WithEvents pbDelete As Controls1.PushButton
    Friend WithEvents pbCopy As Controls1.PushButton
End Class
