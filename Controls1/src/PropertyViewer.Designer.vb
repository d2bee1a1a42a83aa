<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PropertyViewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PropertyViewer))
        Me.frProperties = New Controls1.Frame
        Me.prgProperties = New System.Windows.Forms.PropertyGrid
        Me.frTabPage = New Controls1.Frame
        Me.pbCopyTabPage = New Controls1.PushButton
        Me.dfTabOrder = New Controls1.DataField
        Me.pbCut = New Controls1.PushButton
        Me.pbDeleteAddTabPage = New Controls1.PushButton
        Me.pbAddTabPage = New Controls1.PushButton
        Me.pbCopy = New Controls1.PushButton
        Me.pbLeft = New Controls1.PushButton
        Me.pbRight = New Controls1.PushButton
        Me.lbTabOrder = New Controls1.Label
        Me.frProperties.SuspendLayout()
        Me.frTabPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'frProperties
        '
        Me.frProperties.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.frProperties.BackColor = System.Drawing.SystemColors.Control
        Me.frProperties.Controls.Add(Me.prgProperties)
        Me.frProperties.Cursor = System.Windows.Forms.Cursors.Default
        Me.frProperties.Editable = False
        Me.frProperties.FitToGrid = False
        Me.frProperties.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frProperties.FixLanguage = False
        Me.frProperties.Glass = False
        Me.frProperties.Location = New System.Drawing.Point(8, 171)
        Me.frProperties.Mark = False
        Me.frProperties.Name = "frProperties"
        Me.frProperties.Root = False
        Me.frProperties.Size = New System.Drawing.Size(345, 274)
        Me.frProperties.TabIndex = 1
        Me.frProperties.TabStop = False
        '
        'prgProperties
        '
        Me.prgProperties.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.prgProperties.LineColor = System.Drawing.SystemColors.ControlDark
        Me.prgProperties.Location = New System.Drawing.Point(6, 15)
        Me.prgProperties.Name = "prgProperties"
        Me.prgProperties.Size = New System.Drawing.Size(335, 253)
        Me.prgProperties.TabIndex = 0
        '
        'frTabPage
        '
        Me.frTabPage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.frTabPage.Controls.Add(Me.pbCopyTabPage)
        Me.frTabPage.Controls.Add(Me.dfTabOrder)
        Me.frTabPage.Controls.Add(Me.pbCut)
        Me.frTabPage.Controls.Add(Me.pbDeleteAddTabPage)
        Me.frTabPage.Controls.Add(Me.pbAddTabPage)
        Me.frTabPage.Controls.Add(Me.pbCopy)
        Me.frTabPage.Controls.Add(Me.pbLeft)
        Me.frTabPage.Controls.Add(Me.pbRight)
        Me.frTabPage.Controls.Add(Me.lbTabOrder)
        Me.frTabPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.frTabPage.Editable = False
        Me.frTabPage.FitToGrid = False
        Me.frTabPage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frTabPage.FixLanguage = False
        Me.frTabPage.Glass = False
        Me.frTabPage.Location = New System.Drawing.Point(8, 12)
        Me.frTabPage.Mark = False
        Me.frTabPage.Name = "frTabPage"
        Me.frTabPage.Root = False
        Me.frTabPage.Size = New System.Drawing.Size(345, 153)
        Me.frTabPage.TabIndex = 0
        Me.frTabPage.TabStop = False
        '
        'pbCopyTabPage
        '
        Me.pbCopyTabPage.ButtonType = Controls1.PushButton.eButtonType.DEFAULT
        Me.pbCopyTabPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCopyTabPage.Editable = Nothing
        Me.pbCopyTabPage.File = Nothing
        Me.pbCopyTabPage.FitToGrid = False
        Me.pbCopyTabPage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCopyTabPage.FixLanguage = Nothing
        Me.pbCopyTabPage.HelpKeyword = Nothing
        Me.pbCopyTabPage.HelpNamespace = Nothing
        Me.pbCopyTabPage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCopyTabPage.HelpString = Nothing
        Me.pbCopyTabPage.Location = New System.Drawing.Point(9, 116)
        Me.pbCopyTabPage.Mark = False
        Me.pbCopyTabPage.Name = "pbCopyTabPage"
        Me.pbCopyTabPage.Picture = Controls1.PushButton.ePicture.None
        Me.pbCopyTabPage.Report = Nothing
        Me.pbCopyTabPage.ShowHelp = False
        Me.pbCopyTabPage.Size = New System.Drawing.Size(326, 23)
        Me.pbCopyTabPage.TabIndex = 8
        Me.pbCopyTabPage.Text = "Aktuellen Reiter kopieren"
        Me.pbCopyTabPage.ToolTipText = ""
        Me.pbCopyTabPage.TransparentColor = "#D4D0C8"
        Me.pbCopyTabPage.UseVisualStyleBackColor = False
        '
        'dfTabOrder
        '
        Me.dfTabOrder.AutoTime = False
        Me.dfTabOrder.BackColor = System.Drawing.SystemColors.Control
        Me.dfTabOrder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfTabOrder.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfTabOrder.Editable = Nothing
        Me.dfTabOrder.ErrorProvider = True
        Me.dfTabOrder.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfTabOrder.FitToGrid = False
        Me.dfTabOrder.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfTabOrder.FixLanguage = Nothing
        Me.dfTabOrder.Format = ""
        Me.dfTabOrder.HelpKeyword = Nothing
        Me.dfTabOrder.HelpNamespace = Nothing
        Me.dfTabOrder.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfTabOrder.HelpString = Nothing
        Me.dfTabOrder.Location = New System.Drawing.Point(175, 21)
        Me.dfTabOrder.Mark = False
        Me.dfTabOrder.Mask = ""
        Me.dfTabOrder.MaxValue = 0
        Me.dfTabOrder.MinValue = 0
        Me.dfTabOrder.Name = "dfTabOrder"
        Me.dfTabOrder.PrimaryKey = False
        Me.dfTabOrder.PrimaryKeyIndex = 0
        Me.dfTabOrder.ReadOnly = True
        Me.dfTabOrder.ReadOnlyField = True
        Me.dfTabOrder.ShowHelp = False
        Me.dfTabOrder.Size = New System.Drawing.Size(24, 20)
        Me.dfTabOrder.SubMask = ""
        Me.dfTabOrder.TabIndex = 2
        Me.dfTabOrder.ToolTipText = ""
        Me.dfTabOrder.Value = ""
        '
        'pbCut
        '
        Me.pbCut.ButtonType = Controls1.PushButton.eButtonType.DEFAULT
        Me.pbCut.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCut.Editable = Nothing
        Me.pbCut.File = Nothing
        Me.pbCut.FitToGrid = False
        Me.pbCut.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCut.FixLanguage = Nothing
        Me.pbCut.HelpKeyword = Nothing
        Me.pbCut.HelpNamespace = Nothing
        Me.pbCut.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCut.HelpString = Nothing
        Me.pbCut.Location = New System.Drawing.Point(175, 87)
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
        '
        'pbDeleteAddTabPage
        '
        Me.pbDeleteAddTabPage.ButtonType = Controls1.PushButton.eButtonType.DEFAULT
        Me.pbDeleteAddTabPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbDeleteAddTabPage.Editable = Nothing
        Me.pbDeleteAddTabPage.File = Nothing
        Me.pbDeleteAddTabPage.FitToGrid = False
        Me.pbDeleteAddTabPage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDeleteAddTabPage.FixLanguage = Nothing
        Me.pbDeleteAddTabPage.HelpKeyword = Nothing
        Me.pbDeleteAddTabPage.HelpNamespace = Nothing
        Me.pbDeleteAddTabPage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDeleteAddTabPage.HelpString = Nothing
        Me.pbDeleteAddTabPage.Location = New System.Drawing.Point(175, 58)
        Me.pbDeleteAddTabPage.Mark = False
        Me.pbDeleteAddTabPage.Name = "pbDeleteAddTabPage"
        Me.pbDeleteAddTabPage.Picture = Controls1.PushButton.ePicture.None
        Me.pbDeleteAddTabPage.Report = Nothing
        Me.pbDeleteAddTabPage.ShowHelp = False
        Me.pbDeleteAddTabPage.Size = New System.Drawing.Size(160, 23)
        Me.pbDeleteAddTabPage.TabIndex = 5
        Me.pbDeleteAddTabPage.Text = "Reiter entfernen"
        Me.pbDeleteAddTabPage.ToolTipText = ""
        Me.pbDeleteAddTabPage.TransparentColor = "#D4D0C8"
        Me.pbDeleteAddTabPage.UseVisualStyleBackColor = False
        '
        'pbAddTabPage
        '
        Me.pbAddTabPage.ButtonType = Controls1.PushButton.eButtonType.DEFAULT
        Me.pbAddTabPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbAddTabPage.Editable = Nothing
        Me.pbAddTabPage.File = Nothing
        Me.pbAddTabPage.FitToGrid = False
        Me.pbAddTabPage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbAddTabPage.FixLanguage = Nothing
        Me.pbAddTabPage.HelpKeyword = Nothing
        Me.pbAddTabPage.HelpNamespace = Nothing
        Me.pbAddTabPage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAddTabPage.HelpString = Nothing
        Me.pbAddTabPage.Location = New System.Drawing.Point(9, 58)
        Me.pbAddTabPage.Mark = False
        Me.pbAddTabPage.Name = "pbAddTabPage"
        Me.pbAddTabPage.Picture = Controls1.PushButton.ePicture.None
        Me.pbAddTabPage.Report = Nothing
        Me.pbAddTabPage.ShowHelp = False
        Me.pbAddTabPage.Size = New System.Drawing.Size(160, 23)
        Me.pbAddTabPage.TabIndex = 4
        Me.pbAddTabPage.Text = "Reiter hinzufügen"
        Me.pbAddTabPage.ToolTipText = ""
        Me.pbAddTabPage.TransparentColor = "#D4D0C8"
        Me.pbAddTabPage.UseVisualStyleBackColor = False
        '
        'pbCopy
        '
        Me.pbCopy.ButtonType = Controls1.PushButton.eButtonType.DEFAULT
        Me.pbCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCopy.Editable = Nothing
        Me.pbCopy.File = Nothing
        Me.pbCopy.FitToGrid = False
        Me.pbCopy.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCopy.FixLanguage = Nothing
        Me.pbCopy.HelpKeyword = Nothing
        Me.pbCopy.HelpNamespace = Nothing
        Me.pbCopy.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCopy.HelpString = Nothing
        Me.pbCopy.Location = New System.Drawing.Point(9, 87)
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
        '
        'pbLeft
        '
        Me.pbLeft.ButtonType = Controls1.PushButton.eButtonType.DEFAULT
        Me.pbLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbLeft.Editable = Nothing
        Me.pbLeft.File = Nothing
        Me.pbLeft.FitToGrid = False
        Me.pbLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbLeft.FixLanguage = Nothing
        Me.pbLeft.HelpKeyword = Nothing
        Me.pbLeft.HelpNamespace = Nothing
        Me.pbLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbLeft.HelpString = Nothing
        Me.pbLeft.Image = CType(resources.GetObject("pbLeft.Image"), System.Drawing.Image)
        Me.pbLeft.Location = New System.Drawing.Point(145, 19)
        Me.pbLeft.Mark = False
        Me.pbLeft.Name = "pbLeft"
        Me.pbLeft.Picture = Controls1.PushButton.ePicture.Left
        Me.pbLeft.Report = Nothing
        Me.pbLeft.ShowHelp = False
        Me.pbLeft.Size = New System.Drawing.Size(24, 24)
        Me.pbLeft.TabIndex = 1
        Me.pbLeft.ToolTipText = ""
        Me.pbLeft.TransparentColor = "#D4D0C8"
        Me.pbLeft.UseVisualStyleBackColor = False
        '
        'pbRight
        '
        Me.pbRight.ButtonType = Controls1.PushButton.eButtonType.DEFAULT
        Me.pbRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbRight.Editable = Nothing
        Me.pbRight.File = Nothing
        Me.pbRight.FitToGrid = False
        Me.pbRight.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRight.FixLanguage = Nothing
        Me.pbRight.HelpKeyword = Nothing
        Me.pbRight.HelpNamespace = Nothing
        Me.pbRight.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRight.HelpString = Nothing
        Me.pbRight.Image = CType(resources.GetObject("pbRight.Image"), System.Drawing.Image)
        Me.pbRight.Location = New System.Drawing.Point(205, 19)
        Me.pbRight.Mark = False
        Me.pbRight.Name = "pbRight"
        Me.pbRight.Picture = Controls1.PushButton.ePicture.Right
        Me.pbRight.Report = Nothing
        Me.pbRight.ShowHelp = False
        Me.pbRight.Size = New System.Drawing.Size(24, 24)
        Me.pbRight.TabIndex = 3
        Me.pbRight.ToolTipText = ""
        Me.pbRight.TransparentColor = "#D4D0C8"
        Me.pbRight.UseVisualStyleBackColor = False
        '
        'lbTabOrder
        '
        Me.lbTabOrder.AutoSize = True
        Me.lbTabOrder.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbTabOrder.Editable = Nothing
        Me.lbTabOrder.FitToGrid = False
        Me.lbTabOrder.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTabOrder.FixLanguage = Nothing
        Me.lbTabOrder.Glass = False
        Me.lbTabOrder.Heading = False
        Me.lbTabOrder.HelpKeyword = Nothing
        Me.lbTabOrder.HelpNamespace = Nothing
        Me.lbTabOrder.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTabOrder.HelpString = Nothing
        Me.lbTabOrder.Location = New System.Drawing.Point(6, 25)
        Me.lbTabOrder.Mark = False
        Me.lbTabOrder.Name = "lbTabOrder"
        Me.lbTabOrder.ShowHelp = False
        Me.lbTabOrder.Size = New System.Drawing.Size(133, 13)
        Me.lbTabOrder.TabIndex = 0
        Me.lbTabOrder.Text = "Anzeigereihenfolge ändern"
        '
        'PropertyViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 457)
        Me.Controls.Add(Me.frProperties)
        Me.Controls.Add(Me.frTabPage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(350, 350)
        Me.Name = "PropertyViewer"
        Me.Text = "Properties"
        Me.frProperties.ResumeLayout(False)
        Me.frTabPage.ResumeLayout(False)
        Me.frTabPage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents prgProperties As System.Windows.Forms.PropertyGrid
    Friend WithEvents lbTabOrder As Controls1.Label
    Friend WithEvents pbLeft As Controls1.PushButton
    Friend WithEvents pbRight As Controls1.PushButton
    Friend WithEvents frTabPage As Controls1.Frame
    Friend WithEvents dfTabOrder As Controls1.DataField
    Friend WithEvents pbDeleteAddTabPage As Controls1.PushButton
    Friend WithEvents pbAddTabPage As Controls1.PushButton
    Friend WithEvents frProperties As Controls1.Frame
    Friend WithEvents pbCopyTabPage As Controls1.PushButton
    Friend WithEvents pbCopy As Controls1.PushButton
    Friend WithEvents pbCut As Controls1.PushButton

End Class
