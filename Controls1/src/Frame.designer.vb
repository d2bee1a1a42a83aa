<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frame
    Inherits System.Windows.Forms.GroupBox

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frame))
        Me.cmsOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsOptions = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCopyPaste = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLabel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatafield = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatafield2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRtf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuComboBox = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCheckbox = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRadioButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToggleSwitch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsForms = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImageBox = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFrame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTab = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPanel = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsOptions
        '
        Me.cmsOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions, Me.tsOptions, Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.tsCopyPaste, Me.mnuLabel, Me.mnuDatafield, Me.mnuDatafield2, Me.mnuRtf, Me.mnuComboBox, Me.mnuCheckbox, Me.mnuRadioButton, Me.mnuToggleSwitch, Me.mnuUpDown, Me.mnuDate, Me.mnuButton, Me.tsForms, Me.mnuImageBox, Me.mnuFrame, Me.mnuPanel, Me.mnuTab})
        Me.cmsOptions.Name = "ContextMenuStrip1"
        Me.cmsOptions.Size = New System.Drawing.Size(182, 418)
        '
        'mnuOptions
        '
        Me.mnuOptions.Image = CType(resources.GetObject("mnuOptions.Image"), System.Drawing.Image)
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(181, 22)
        Me.mnuOptions.Text = "Einstellungen"
        '
        'tsOptions
        '
        Me.tsOptions.Name = "tsOptions"
        Me.tsOptions.Size = New System.Drawing.Size(178, 6)
        '
        'mnuCut
        '
        Me.mnuCut.Image = CType(resources.GetObject("mnuCut.Image"), System.Drawing.Image)
        Me.mnuCut.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.Size = New System.Drawing.Size(181, 22)
        Me.mnuCut.Text = "Ausschneiden"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"), System.Drawing.Image)
        Me.mnuCopy.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Size = New System.Drawing.Size(181, 22)
        Me.mnuCopy.Text = "Kopieren"
        '
        'mnuPaste
        '
        Me.mnuPaste.Image = CType(resources.GetObject("mnuPaste.Image"), System.Drawing.Image)
        Me.mnuPaste.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.Size = New System.Drawing.Size(181, 22)
        Me.mnuPaste.Text = "Einfügen"
        '
        'tsCopyPaste
        '
        Me.tsCopyPaste.Name = "tsCopyPaste"
        Me.tsCopyPaste.Size = New System.Drawing.Size(178, 6)
        '
        'mnuLabel
        '
        Me.mnuLabel.Image = CType(resources.GetObject("mnuLabel.Image"), System.Drawing.Image)
        Me.mnuLabel.Name = "mnuLabel"
        Me.mnuLabel.Size = New System.Drawing.Size(181, 22)
        Me.mnuLabel.Text = "Beschriftung"
        '
        'mnuDatafield
        '
        Me.mnuDatafield.Image = CType(resources.GetObject("mnuDatafield.Image"), System.Drawing.Image)
        Me.mnuDatafield.Name = "mnuDatafield"
        Me.mnuDatafield.Size = New System.Drawing.Size(181, 22)
        Me.mnuDatafield.Text = "Textfeld"
        '
        'mnuDatafield2
        '
        Me.mnuDatafield2.Image = CType(resources.GetObject("mnuDatafield2.Image"), System.Drawing.Image)
        Me.mnuDatafield2.Name = "mnuDatafield2"
        Me.mnuDatafield2.Size = New System.Drawing.Size(181, 22)
        Me.mnuDatafield2.Text = "Textfeld (Mehrzeilig)"
        '
        'mnuRtf
        '
        Me.mnuRtf.Image = CType(resources.GetObject("mnuRtf.Image"), System.Drawing.Image)
        Me.mnuRtf.Name = "mnuRtf"
        Me.mnuRtf.Size = New System.Drawing.Size(181, 22)
        Me.mnuRtf.Text = "RTF Textfeld"
        '
        'mnuComboBox
        '
        Me.mnuComboBox.Image = CType(resources.GetObject("mnuComboBox.Image"), System.Drawing.Image)
        Me.mnuComboBox.Name = "mnuComboBox"
        Me.mnuComboBox.Size = New System.Drawing.Size(181, 22)
        Me.mnuComboBox.Text = "Kombo-Feld"
        '
        'mnuCheckbox
        '
        Me.mnuCheckbox.Image = CType(resources.GetObject("mnuCheckbox.Image"), System.Drawing.Image)
        Me.mnuCheckbox.Name = "mnuCheckbox"
        Me.mnuCheckbox.Size = New System.Drawing.Size(181, 22)
        Me.mnuCheckbox.Text = "Markierungsfeld"
        '
        'mnuRadioButton
        '
        Me.mnuRadioButton.Image = CType(resources.GetObject("mnuRadioButton.Image"), System.Drawing.Image)
        Me.mnuRadioButton.Name = "mnuRadioButton"
        Me.mnuRadioButton.Size = New System.Drawing.Size(181, 22)
        Me.mnuRadioButton.Text = "Optionsfeld"
        '
        'mnuToggleSwitch
        '
        Me.mnuToggleSwitch.Image = CType(resources.GetObject("mnuToggleSwitch.Image"), System.Drawing.Image)
        Me.mnuToggleSwitch.Name = "mnuToggleSwitch"
        Me.mnuToggleSwitch.Size = New System.Drawing.Size(181, 22)
        Me.mnuToggleSwitch.Text = "Schalter"
        '
        'mnuUpDown
        '
        Me.mnuUpDown.Image = CType(resources.GetObject("mnuUpDown.Image"), System.Drawing.Image)
        Me.mnuUpDown.Name = "mnuUpDown"
        Me.mnuUpDown.Size = New System.Drawing.Size(181, 22)
        Me.mnuUpDown.Text = "Numerisches Feld"
        '
        'mnuDate
        '
        Me.mnuDate.Image = CType(resources.GetObject("mnuDate.Image"), System.Drawing.Image)
        Me.mnuDate.Name = "mnuDate"
        Me.mnuDate.Size = New System.Drawing.Size(181, 22)
        Me.mnuDate.Text = "Datumsfeld"
        '
        'mnuButton
        '
        Me.mnuButton.Image = CType(resources.GetObject("mnuButton.Image"), System.Drawing.Image)
        Me.mnuButton.Name = "mnuButton"
        Me.mnuButton.Size = New System.Drawing.Size(181, 22)
        Me.mnuButton.Text = "Schaltfläche"
        '
        'tsForms
        '
        Me.tsForms.Name = "tsForms"
        Me.tsForms.Size = New System.Drawing.Size(178, 6)
        '
        'mnuImageBox
        '
        Me.mnuImageBox.Image = CType(resources.GetObject("mnuImageBox.Image"), System.Drawing.Image)
        Me.mnuImageBox.Name = "mnuImageBox"
        Me.mnuImageBox.Size = New System.Drawing.Size(181, 22)
        Me.mnuImageBox.Text = "Bild"
        '
        'mnuFrame
        '
        Me.mnuFrame.Image = CType(resources.GetObject("mnuFrame.Image"), System.Drawing.Image)
        Me.mnuFrame.Name = "mnuFrame"
        Me.mnuFrame.Size = New System.Drawing.Size(181, 22)
        Me.mnuFrame.Text = "Rahmen"
        '
        'mnuTab
        '
        Me.mnuTab.Image = CType(resources.GetObject("mnuTab.Image"), System.Drawing.Image)
        Me.mnuTab.Name = "mnuTab"
        Me.mnuTab.Size = New System.Drawing.Size(181, 22)
        Me.mnuTab.Text = "Registerkarte"
        '
        'mnuPanel
        '
        Me.mnuPanel.Image = CType(resources.GetObject("mnuPanel.Image"), System.Drawing.Image)
        Me.mnuPanel.Name = "mnuPanel"
        Me.mnuPanel.Size = New System.Drawing.Size(181, 22)
        Me.mnuPanel.Text = "Panel"
        '
        'Frame
        '
        Me.cmsOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmsOptions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsOptions As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuLabel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDatafield As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDatafield2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRtf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuComboBox As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCheckbox As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRadioButton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpDown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuButton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsForms As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFrame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCopyPaste As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImageBox As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToggleSwitch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPanel As System.Windows.Forms.ToolStripMenuItem

End Class
