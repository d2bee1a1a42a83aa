<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
		Me.pbOk = New Controls1.PushButton()
		Me.frInfo = New Controls1.Frame()
		Me.lbLink = New System.Windows.Forms.LinkLabel()
		Me.lbVersion = New Controls1.Label()
		Me.lbNetVersion = New Controls1.Label()
		Me.lbLicense = New Controls1.Label()
		Me.lbLine1 = New Controls1.Label()
		Me.lbLine2 = New Controls1.Label()
		Me.lbOS = New Controls1.Label()
		Me.lbCopyright = New Controls1.Label()
		Me.lbAppName = New Controls1.Label()
		Me.lbAddress = New Controls1.Label()
		Me.lbCompanyName = New Controls1.Label()
		Me.imgIconUpperLeft = New System.Windows.Forms.PictureBox()
		Me.timerClose = New System.Windows.Forms.Timer(Me.components)
		Me.frInfo.SuspendLayout()
		CType(Me.imgIconUpperLeft, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'pbOk
		'
		Me.pbOk.AutoEllipsis = True
		Me.pbOk.ButtonType = Controls1.PushButton.eButtonType.DEFAULT
		Me.pbOk.Code = Nothing
		Me.pbOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.pbOk.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.pbOk.Editable = False
		Me.pbOk.File = Nothing
		Me.pbOk.FitToGrid = False
		Me.pbOk.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.pbOk.FixLanguage = False
		Me.pbOk.HelpKeyword = Nothing
		Me.pbOk.HelpNamespace = Nothing
		Me.pbOk.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.pbOk.HelpString = Nothing
		Me.pbOk.Location = New System.Drawing.Point(360, 338)
		Me.pbOk.Mark = False
		Me.pbOk.Name = "pbOk"
		Me.pbOk.Picture = Controls1.PushButton.ePicture.None
		Me.pbOk.ReducedEditable = False
		Me.pbOk.Report = Nothing
		Me.pbOk.ShowHelp = False
		Me.pbOk.Size = New System.Drawing.Size(120, 24)
		Me.pbOk.TabIndex = 10
		Me.pbOk.Text = "&Schließen"
		Me.pbOk.TextOnlyEditable = False
		Me.pbOk.ToolTipText = ""
		Me.pbOk.TransparentColor = "#D4D0C8"
		Me.pbOk.UserdefindPicture = Nothing
		Me.pbOk.UseVisualStyleBackColor = False
		Me.pbOk.Valence = 0
		'
		'frInfo
		'
		Me.frInfo.Controls.Add(Me.lbLink)
		Me.frInfo.Controls.Add(Me.lbVersion)
		Me.frInfo.Controls.Add(Me.lbNetVersion)
		Me.frInfo.Controls.Add(Me.lbLicense)
		Me.frInfo.Controls.Add(Me.lbLine1)
		Me.frInfo.Controls.Add(Me.lbLine2)
		Me.frInfo.Controls.Add(Me.lbOS)
		Me.frInfo.Controls.Add(Me.lbCopyright)
		Me.frInfo.Controls.Add(Me.lbAppName)
		Me.frInfo.Controls.Add(Me.lbAddress)
		Me.frInfo.Controls.Add(Me.lbCompanyName)
		Me.frInfo.Controls.Add(Me.imgIconUpperLeft)
		Me.frInfo.Cursor = System.Windows.Forms.Cursors.Default
		Me.frInfo.Editable = False
		Me.frInfo.FitToGrid = False
		Me.frInfo.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.frInfo.FixLanguage = True
		Me.frInfo.Glass = False
		Me.frInfo.Location = New System.Drawing.Point(8, 8)
		Me.frInfo.Mark = False
		Me.frInfo.Name = "frInfo"
		Me.frInfo.ReducedEditable = False
		Me.frInfo.Root = False
		Me.frInfo.Size = New System.Drawing.Size(472, 324)
		Me.frInfo.TabIndex = 9
		Me.frInfo.TabStop = False
		Me.frInfo.TextOnlyEditable = False
		Me.frInfo.TranslateContextMenuOptions = New System.Collections.Generic.Dictionary(Of Integer, String)()
		Me.frInfo.TranslateDeleteQuestion = ""
		'
		'lbLink
		'
		Me.lbLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbLink.LinkColor = System.Drawing.Color.Navy
		Me.lbLink.Location = New System.Drawing.Point(8, 180)
		Me.lbLink.Name = "lbLink"
		Me.lbLink.Size = New System.Drawing.Size(456, 13)
		Me.lbLink.TabIndex = 21
		Me.lbLink.TabStop = True
		Me.lbLink.Text = "www.Company.com"
		Me.lbLink.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbVersion
		'
		Me.lbVersion.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbVersion.Editable = False
		Me.lbVersion.FitToGrid = False
		Me.lbVersion.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.lbVersion.FixLanguage = True
		Me.lbVersion.ForeColor = System.Drawing.Color.Navy
		Me.lbVersion.Glass = False
		Me.lbVersion.Heading = False
		Me.lbVersion.HelpKeyword = Nothing
		Me.lbVersion.HelpNamespace = Nothing
		Me.lbVersion.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbVersion.HelpString = Nothing
		Me.lbVersion.Location = New System.Drawing.Point(101, 64)
		Me.lbVersion.Mark = False
		Me.lbVersion.Name = "lbVersion"
		Me.lbVersion.ReducedEditable = False
		Me.lbVersion.ShowHelp = False
		Me.lbVersion.Size = New System.Drawing.Size(364, 31)
		Me.lbVersion.TabIndex = 20
		Me.lbVersion.Text = "Version Release"
		Me.lbVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lbVersion.TextOnlyEditable = False
		'
		'lbNetVersion
		'
		Me.lbNetVersion.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbNetVersion.Editable = False
		Me.lbNetVersion.FitToGrid = False
		Me.lbNetVersion.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.lbNetVersion.FixLanguage = True
		Me.lbNetVersion.ForeColor = System.Drawing.Color.Navy
		Me.lbNetVersion.Glass = False
		Me.lbNetVersion.Heading = False
		Me.lbNetVersion.HelpKeyword = Nothing
		Me.lbNetVersion.HelpNamespace = Nothing
		Me.lbNetVersion.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbNetVersion.HelpString = Nothing
		Me.lbNetVersion.Location = New System.Drawing.Point(16, 273)
		Me.lbNetVersion.Mark = False
		Me.lbNetVersion.Name = "lbNetVersion"
		Me.lbNetVersion.ReducedEditable = False
		Me.lbNetVersion.ShowHelp = False
		Me.lbNetVersion.Size = New System.Drawing.Size(448, 16)
		Me.lbNetVersion.TabIndex = 19
		Me.lbNetVersion.Text = "Net Framework Version"
		Me.lbNetVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lbNetVersion.TextOnlyEditable = False
		'
		'lbLicense
		'
		Me.lbLicense.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbLicense.Editable = False
		Me.lbLicense.FitToGrid = False
		Me.lbLicense.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.lbLicense.FixLanguage = True
		Me.lbLicense.ForeColor = System.Drawing.Color.Navy
		Me.lbLicense.Glass = False
		Me.lbLicense.Heading = False
		Me.lbLicense.HelpKeyword = Nothing
		Me.lbLicense.HelpNamespace = Nothing
		Me.lbLicense.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbLicense.HelpString = Nothing
		Me.lbLicense.Location = New System.Drawing.Point(16, 225)
		Me.lbLicense.Mark = False
		Me.lbLicense.Name = "lbLicense"
		Me.lbLicense.ReducedEditable = False
		Me.lbLicense.ShowHelp = False
		Me.lbLicense.Size = New System.Drawing.Size(448, 16)
		Me.lbLicense.TabIndex = 18
		Me.lbLicense.Text = "License"
		Me.lbLicense.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lbLicense.TextOnlyEditable = False
		'
		'lbLine1
		'
		Me.lbLine1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbLine1.Editable = False
		Me.lbLine1.FitToGrid = False
		Me.lbLine1.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.lbLine1.FixLanguage = True
		Me.lbLine1.ForeColor = System.Drawing.Color.Firebrick
		Me.lbLine1.Glass = False
		Me.lbLine1.Heading = False
		Me.lbLine1.HelpKeyword = Nothing
		Me.lbLine1.HelpNamespace = Nothing
		Me.lbLine1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbLine1.HelpString = Nothing
		Me.lbLine1.Location = New System.Drawing.Point(8, 104)
		Me.lbLine1.Mark = False
		Me.lbLine1.Name = "lbLine1"
		Me.lbLine1.ReducedEditable = False
		Me.lbLine1.ShowHelp = False
		Me.lbLine1.Size = New System.Drawing.Size(456, 16)
		Me.lbLine1.TabIndex = 17
		Me.lbLine1.Text = "Line"
		Me.lbLine1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lbLine1.TextOnlyEditable = False
		'
		'lbLine2
		'
		Me.lbLine2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbLine2.Editable = False
		Me.lbLine2.FitToGrid = False
		Me.lbLine2.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.lbLine2.FixLanguage = True
		Me.lbLine2.ForeColor = System.Drawing.Color.Firebrick
		Me.lbLine2.Glass = False
		Me.lbLine2.Heading = False
		Me.lbLine2.HelpKeyword = Nothing
		Me.lbLine2.HelpNamespace = Nothing
		Me.lbLine2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbLine2.HelpString = Nothing
		Me.lbLine2.Location = New System.Drawing.Point(8, 198)
		Me.lbLine2.Mark = False
		Me.lbLine2.Name = "lbLine2"
		Me.lbLine2.ReducedEditable = False
		Me.lbLine2.ShowHelp = False
		Me.lbLine2.Size = New System.Drawing.Size(456, 16)
		Me.lbLine2.TabIndex = 15
		Me.lbLine2.Text = "Line"
		Me.lbLine2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lbLine2.TextOnlyEditable = False
		'
		'lbOS
		'
		Me.lbOS.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbOS.Editable = False
		Me.lbOS.FitToGrid = False
		Me.lbOS.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.lbOS.FixLanguage = True
		Me.lbOS.ForeColor = System.Drawing.Color.Navy
		Me.lbOS.Glass = False
		Me.lbOS.Heading = False
		Me.lbOS.HelpKeyword = Nothing
		Me.lbOS.HelpNamespace = Nothing
		Me.lbOS.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbOS.HelpString = Nothing
		Me.lbOS.Location = New System.Drawing.Point(16, 249)
		Me.lbOS.Mark = False
		Me.lbOS.Name = "lbOS"
		Me.lbOS.ReducedEditable = False
		Me.lbOS.ShowHelp = False
		Me.lbOS.Size = New System.Drawing.Size(448, 16)
		Me.lbOS.TabIndex = 13
		Me.lbOS.Text = "Operating System"
		Me.lbOS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lbOS.TextOnlyEditable = False
		'
		'lbCopyright
		'
		Me.lbCopyright.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbCopyright.Editable = False
		Me.lbCopyright.FitToGrid = False
		Me.lbCopyright.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.lbCopyright.FixLanguage = True
		Me.lbCopyright.ForeColor = System.Drawing.Color.Navy
		Me.lbCopyright.Glass = False
		Me.lbCopyright.Heading = False
		Me.lbCopyright.HelpKeyword = Nothing
		Me.lbCopyright.HelpNamespace = Nothing
		Me.lbCopyright.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbCopyright.HelpString = Nothing
		Me.lbCopyright.Location = New System.Drawing.Point(16, 297)
		Me.lbCopyright.Mark = False
		Me.lbCopyright.Name = "lbCopyright"
		Me.lbCopyright.ReducedEditable = False
		Me.lbCopyright.ShowHelp = False
		Me.lbCopyright.Size = New System.Drawing.Size(448, 16)
		Me.lbCopyright.TabIndex = 12
		Me.lbCopyright.Text = "© Copyright.  All rights reserved."
		Me.lbCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lbCopyright.TextOnlyEditable = False
		'
		'lbAppName
		'
		Me.lbAppName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbAppName.Editable = False
		Me.lbAppName.FitToGrid = False
		Me.lbAppName.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.lbAppName.FixLanguage = True
		Me.lbAppName.ForeColor = System.Drawing.Color.Navy
		Me.lbAppName.Glass = False
		Me.lbAppName.Heading = False
		Me.lbAppName.HelpKeyword = Nothing
		Me.lbAppName.HelpNamespace = Nothing
		Me.lbAppName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbAppName.HelpString = Nothing
		Me.lbAppName.Location = New System.Drawing.Point(98, 32)
		Me.lbAppName.Mark = False
		Me.lbAppName.Name = "lbAppName"
		Me.lbAppName.ReducedEditable = False
		Me.lbAppName.ShowHelp = False
		Me.lbAppName.Size = New System.Drawing.Size(368, 31)
		Me.lbAppName.TabIndex = 6
		Me.lbAppName.Text = "Product Name"
		Me.lbAppName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lbAppName.TextOnlyEditable = False
		'
		'lbAddress
		'
		Me.lbAddress.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbAddress.Editable = False
		Me.lbAddress.FitToGrid = False
		Me.lbAddress.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.lbAddress.FixLanguage = True
		Me.lbAddress.ForeColor = System.Drawing.Color.Navy
		Me.lbAddress.Glass = False
		Me.lbAddress.Heading = False
		Me.lbAddress.HelpKeyword = Nothing
		Me.lbAddress.HelpNamespace = Nothing
		Me.lbAddress.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbAddress.HelpString = Nothing
		Me.lbAddress.Location = New System.Drawing.Point(8, 160)
		Me.lbAddress.Mark = False
		Me.lbAddress.Name = "lbAddress"
		Me.lbAddress.ReducedEditable = False
		Me.lbAddress.ShowHelp = False
		Me.lbAddress.Size = New System.Drawing.Size(456, 16)
		Me.lbAddress.TabIndex = 4
		Me.lbAddress.Text = "Company Address"
		Me.lbAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lbAddress.TextOnlyEditable = False
		'
		'lbCompanyName
		'
		Me.lbCompanyName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbCompanyName.Editable = False
		Me.lbCompanyName.FitToGrid = False
		Me.lbCompanyName.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.lbCompanyName.FixLanguage = True
		Me.lbCompanyName.ForeColor = System.Drawing.Color.Navy
		Me.lbCompanyName.Glass = False
		Me.lbCompanyName.Heading = False
		Me.lbCompanyName.HelpKeyword = Nothing
		Me.lbCompanyName.HelpNamespace = Nothing
		Me.lbCompanyName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbCompanyName.HelpString = Nothing
		Me.lbCompanyName.Location = New System.Drawing.Point(8, 128)
		Me.lbCompanyName.Mark = False
		Me.lbCompanyName.Name = "lbCompanyName"
		Me.lbCompanyName.ReducedEditable = False
		Me.lbCompanyName.ShowHelp = False
		Me.lbCompanyName.Size = New System.Drawing.Size(456, 32)
		Me.lbCompanyName.TabIndex = 2
		Me.lbCompanyName.Text = "Company Name"
		Me.lbCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lbCompanyName.TextOnlyEditable = False
		'
		'imgIconUpperLeft
		'
		Me.imgIconUpperLeft.Image = CType(resources.GetObject("imgIconUpperLeft.Image"), System.Drawing.Image)
		Me.imgIconUpperLeft.Location = New System.Drawing.Point(16, 24)
		Me.imgIconUpperLeft.Name = "imgIconUpperLeft"
		Me.imgIconUpperLeft.Size = New System.Drawing.Size(80, 80)
		Me.imgIconUpperLeft.TabIndex = 1
		Me.imgIconUpperLeft.TabStop = False
		'
		'timerClose
		'
		'
		'About
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(490, 367)
		Me.ControlBox = False
		Me.Controls.Add(Me.pbOk)
		Me.Controls.Add(Me.frInfo)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "About"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = " "
		Me.TopMost = True
		Me.frInfo.ResumeLayout(False)
		CType(Me.imgIconUpperLeft, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents pbOk As Controls1.PushButton
	Friend WithEvents frInfo As Controls1.Frame
	Friend WithEvents lbVersion As Controls1.Label
	Friend WithEvents lbNetVersion As Controls1.Label
	Friend WithEvents lbLicense As Controls1.Label
	Friend WithEvents lbLine1 As Controls1.Label
	Friend WithEvents lbLine2 As Controls1.Label
	Friend WithEvents lbOS As Controls1.Label
	Friend WithEvents lbCopyright As Controls1.Label
	Friend WithEvents lbAppName As Controls1.Label
	Friend WithEvents lbAddress As Controls1.Label
	Friend WithEvents lbCompanyName As Controls1.Label
	Friend WithEvents imgIconUpperLeft As System.Windows.Forms.PictureBox
	Friend WithEvents timerClose As System.Windows.Forms.Timer
	Friend WithEvents lbLink As System.Windows.Forms.LinkLabel
End Class
