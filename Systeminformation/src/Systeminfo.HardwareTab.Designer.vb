Partial Class Systeminfo
    Inherits System.Windows.Forms.Form
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponentPart4()
    Me.frHardware.Controls.Add(Me.dfPCModel)
    Me.frHardware.Controls.Add(Me.dfBiosVersion)
    Me.frHardware.Controls.Add(Me.lbPCModel)
    Me.frHardware.Controls.Add(Me.lbBiosManufacturer)
    Me.frHardware.Controls.Add(Me.dfManufacturer)
    Me.frHardware.Controls.Add(Me.dfBiosManufacturer)
    Me.frHardware.Controls.Add(Me.lbManufacturer)
    Me.frHardware.Controls.Add(Me.lbBiosName)
    Me.frHardware.Controls.Add(Me.dfBiosName)
    Me.frHardware.Cursor = System.Windows.Forms.Cursors.Default
    Me.frHardware.Editable = False
    Me.frHardware.FitToGrid = False
    Me.frHardware.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.frHardware.FixLanguage = False
    Me.frHardware.Glass = False
    Me.frHardware.Location = New System.Drawing.Point(5, 6)
    Me.frHardware.Mark = False
    Me.frHardware.Name = "frHardware"
    Me.frHardware.ReducedEditable = False
    Me.frHardware.Root = False
    Me.frHardware.Size = New System.Drawing.Size(840, 206)
    Me.frHardware.TabIndex = 0
    Me.frHardware.TabStop = False
    Me.frHardware.Text = "PC Daten"
    Me.frHardware.TextOnlyEditable = False
    Me.frHardware.TranslateDeleteQuestion = ""
    '
    'dfFreePageFile
    '
    Me.dfFreePageFile.AutoTime = False
    Me.dfFreePageFile.BackColor = System.Drawing.SystemColors.Control
    Me.dfFreePageFile.Code = Nothing
    Me.dfFreePageFile.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfFreePageFile.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfFreePageFile.Editable = False
    Me.dfFreePageFile.ErrorProvider = True
    Me.dfFreePageFile.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfFreePageFile.FitToGrid = False
    Me.dfFreePageFile.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfFreePageFile.FixLanguage = False
    Me.dfFreePageFile.Format = ""
    Me.dfFreePageFile.HelpKeyword = Nothing
    Me.dfFreePageFile.HelpNamespace = Nothing
    Me.dfFreePageFile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfFreePageFile.HelpString = Nothing
    Me.dfFreePageFile.Location = New System.Drawing.Point(557, 154)
    Me.dfFreePageFile.Mark = False
    Me.dfFreePageFile.Mask = ""
    Me.dfFreePageFile.MaxValue = 0
    Me.dfFreePageFile.MinValue = 0
    Me.dfFreePageFile.Name = "dfFreePageFile"
    Me.dfFreePageFile.OldName = ""
    Me.dfFreePageFile.PrimaryKey = False
    Me.dfFreePageFile.PrimaryKeyIndex = 0
    Me.dfFreePageFile.ReadOnly = True
    Me.dfFreePageFile.ReadOnlyField = True
    Me.dfFreePageFile.ReducedEditable = False
    Me.dfFreePageFile.ShowHelp = False
    Me.dfFreePageFile.Size = New System.Drawing.Size(277, 20)
    Me.dfFreePageFile.SubMask = ""
    Me.dfFreePageFile.TabIndex = 25
    Me.dfFreePageFile.TabStop = False
    Me.dfFreePageFile.TextOnlyEditable = False
    Me.dfFreePageFile.ToolTipText = ""
    Me.dfFreePageFile.Valence = 0
    Me.dfFreePageFile.Value = ""
    '
    'lbFreePageFile
    '
    Me.lbFreePageFile.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbFreePageFile.Editable = False
    Me.lbFreePageFile.FitToGrid = False
    Me.lbFreePageFile.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbFreePageFile.FixLanguage = False
    Me.lbFreePageFile.Glass = False
    Me.lbFreePageFile.Heading = False
    Me.lbFreePageFile.HelpKeyword = Nothing
    Me.lbFreePageFile.HelpNamespace = Nothing
    Me.lbFreePageFile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbFreePageFile.HelpString = Nothing
    Me.lbFreePageFile.Location = New System.Drawing.Point(428, 157)
    Me.lbFreePageFile.Mark = False
    Me.lbFreePageFile.Name = "lbFreePageFile"
    Me.lbFreePageFile.ReducedEditable = False
    Me.lbFreePageFile.ShowHelp = False
    Me.lbFreePageFile.Size = New System.Drawing.Size(121, 16)
    Me.lbFreePageFile.TabIndex = 24
    Me.lbFreePageFile.Text = "Verfügbares virtl. RAM"
    Me.lbFreePageFile.TextOnlyEditable = False
    '
    'lbPageFile
    '
    Me.lbPageFile.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbPageFile.Editable = False
    Me.lbPageFile.FitToGrid = False
    Me.lbPageFile.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbPageFile.FixLanguage = False
    Me.lbPageFile.Glass = False
    Me.lbPageFile.Heading = False
    Me.lbPageFile.HelpKeyword = Nothing
    Me.lbPageFile.HelpNamespace = Nothing
    Me.lbPageFile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbPageFile.HelpString = Nothing
    Me.lbPageFile.Location = New System.Drawing.Point(7, 157)
    Me.lbPageFile.Mark = False
    Me.lbPageFile.Name = "lbPageFile"
    Me.lbPageFile.ReducedEditable = False
    Me.lbPageFile.ShowHelp = False
    Me.lbPageFile.Size = New System.Drawing.Size(121, 16)
    Me.lbPageFile.TabIndex = 10
    Me.lbPageFile.Text = "Virtuelles RAM"
    Me.lbPageFile.TextOnlyEditable = False
    '
    'dfPageFile
    '
    Me.dfPageFile.AutoTime = False
    Me.dfPageFile.BackColor = System.Drawing.SystemColors.Control
    Me.dfPageFile.Code = Nothing
    Me.dfPageFile.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfPageFile.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfPageFile.Editable = False
    Me.dfPageFile.ErrorProvider = True
    Me.dfPageFile.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfPageFile.FitToGrid = False
    Me.dfPageFile.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfPageFile.FixLanguage = False
    Me.dfPageFile.Format = ""
    Me.dfPageFile.HelpKeyword = Nothing
    Me.dfPageFile.HelpNamespace = Nothing
    Me.dfPageFile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfPageFile.HelpString = Nothing
    Me.dfPageFile.Location = New System.Drawing.Point(133, 153)
    Me.dfPageFile.Mark = False
    Me.dfPageFile.Mask = ""
    Me.dfPageFile.MaxValue = 0
    Me.dfPageFile.MinValue = 0
    Me.dfPageFile.Name = "dfPageFile"
    Me.dfPageFile.OldName = ""
    Me.dfPageFile.PrimaryKey = False
    Me.dfPageFile.PrimaryKeyIndex = 0
    Me.dfPageFile.ReadOnly = True
    Me.dfPageFile.ReadOnlyField = True
    Me.dfPageFile.ReducedEditable = False
    Me.dfPageFile.ShowHelp = False
    Me.dfPageFile.Size = New System.Drawing.Size(277, 20)
    Me.dfPageFile.SubMask = ""
    Me.dfPageFile.TabIndex = 11
    Me.dfPageFile.TabStop = False
    Me.dfPageFile.TextOnlyEditable = False
    Me.dfPageFile.ToolTipText = ""
    Me.dfPageFile.Valence = 0
    Me.dfPageFile.Value = ""
    '
    'dfFreeVirtualRam
    '
    Me.dfFreeVirtualRam.AutoTime = False
    Me.dfFreeVirtualRam.BackColor = System.Drawing.SystemColors.Control
    Me.dfFreeVirtualRam.Code = Nothing
    Me.dfFreeVirtualRam.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfFreeVirtualRam.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfFreeVirtualRam.Editable = False
    Me.dfFreeVirtualRam.ErrorProvider = True
    Me.dfFreeVirtualRam.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfFreeVirtualRam.FitToGrid = False
    Me.dfFreeVirtualRam.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfFreeVirtualRam.FixLanguage = False
    Me.dfFreeVirtualRam.Format = ""
    Me.dfFreeVirtualRam.HelpKeyword = Nothing
    Me.dfFreeVirtualRam.HelpNamespace = Nothing
    Me.dfFreeVirtualRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfFreeVirtualRam.HelpString = Nothing
    Me.dfFreeVirtualRam.Location = New System.Drawing.Point(557, 179)
    Me.dfFreeVirtualRam.Mark = False
    Me.dfFreeVirtualRam.Mask = ""
    Me.dfFreeVirtualRam.MaxValue = 0
    Me.dfFreeVirtualRam.MinValue = 0
    Me.dfFreeVirtualRam.Name = "dfFreeVirtualRam"
    Me.dfFreeVirtualRam.OldName = ""
    Me.dfFreeVirtualRam.PrimaryKey = False
    Me.dfFreeVirtualRam.PrimaryKeyIndex = 0
    Me.dfFreeVirtualRam.ReadOnly = True
    Me.dfFreeVirtualRam.ReadOnlyField = True
    Me.dfFreeVirtualRam.ReducedEditable = False
    Me.dfFreeVirtualRam.ShowHelp = False
    Me.dfFreeVirtualRam.Size = New System.Drawing.Size(277, 20)
    Me.dfFreeVirtualRam.SubMask = ""
    Me.dfFreeVirtualRam.TabIndex = 27
    Me.dfFreeVirtualRam.TabStop = False
    Me.dfFreeVirtualRam.TextOnlyEditable = False
    Me.dfFreeVirtualRam.ToolTipText = ""
    Me.dfFreeVirtualRam.Valence = 0
    Me.dfFreeVirtualRam.Value = ""
    '
    'lbFreeVirtualRam
    '
    Me.lbFreeVirtualRam.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbFreeVirtualRam.Editable = False
    Me.lbFreeVirtualRam.FitToGrid = False
    Me.lbFreeVirtualRam.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbFreeVirtualRam.FixLanguage = False
    Me.lbFreeVirtualRam.Glass = False
    Me.lbFreeVirtualRam.Heading = False
    Me.lbFreeVirtualRam.HelpKeyword = Nothing
    Me.lbFreeVirtualRam.HelpNamespace = Nothing
    Me.lbFreeVirtualRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbFreeVirtualRam.HelpString = Nothing
    Me.lbFreeVirtualRam.Location = New System.Drawing.Point(428, 183)
    Me.lbFreeVirtualRam.Mark = False
    Me.lbFreeVirtualRam.Name = "lbFreeVirtualRam"
    Me.lbFreeVirtualRam.ReducedEditable = False
    Me.lbFreeVirtualRam.ShowHelp = False
    Me.lbFreeVirtualRam.Size = New System.Drawing.Size(123, 16)
    Me.lbFreeVirtualRam.TabIndex = 26
    Me.lbFreeVirtualRam.Text = "Verfügbarer Adressraum"
    Me.lbFreeVirtualRam.TextOnlyEditable = False
    '
    'lbVirtualRam
    '
    Me.lbVirtualRam.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbVirtualRam.Editable = False
    Me.lbVirtualRam.FitToGrid = False
    Me.lbVirtualRam.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbVirtualRam.FixLanguage = False
    Me.lbVirtualRam.Glass = False
    Me.lbVirtualRam.Heading = False
    Me.lbVirtualRam.HelpKeyword = Nothing
    Me.lbVirtualRam.HelpNamespace = Nothing
    Me.lbVirtualRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbVirtualRam.HelpString = Nothing
    Me.lbVirtualRam.Location = New System.Drawing.Point(7, 182)
    Me.lbVirtualRam.Mark = False
    Me.lbVirtualRam.Name = "lbVirtualRam"
    Me.lbVirtualRam.ReducedEditable = False
    Me.lbVirtualRam.ShowHelp = False
    Me.lbVirtualRam.Size = New System.Drawing.Size(121, 16)
    Me.lbVirtualRam.TabIndex = 12
    Me.lbVirtualRam.Text = "Adressraum"
    Me.lbVirtualRam.TextOnlyEditable = False
    '
    'dfVirtualRam
    '
    Me.dfVirtualRam.AutoTime = False
    Me.dfVirtualRam.BackColor = System.Drawing.SystemColors.Control
    Me.dfVirtualRam.Code = Nothing
    Me.dfVirtualRam.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfVirtualRam.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfVirtualRam.Editable = False
    Me.dfVirtualRam.ErrorProvider = True
    Me.dfVirtualRam.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfVirtualRam.FitToGrid = False
    Me.dfVirtualRam.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfVirtualRam.FixLanguage = False
    Me.dfVirtualRam.Format = ""
    Me.dfVirtualRam.HelpKeyword = Nothing
    Me.dfVirtualRam.HelpNamespace = Nothing
    Me.dfVirtualRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfVirtualRam.HelpString = Nothing
    Me.dfVirtualRam.Location = New System.Drawing.Point(133, 179)
    Me.dfVirtualRam.Mark = False
    Me.dfVirtualRam.Mask = ""
    Me.dfVirtualRam.MaxValue = 0
    Me.dfVirtualRam.MinValue = 0
    Me.dfVirtualRam.Name = "dfVirtualRam"
    Me.dfVirtualRam.OldName = ""
    Me.dfVirtualRam.PrimaryKey = False
    Me.dfVirtualRam.PrimaryKeyIndex = 0
    Me.dfVirtualRam.ReadOnly = True
    Me.dfVirtualRam.ReadOnlyField = True
    Me.dfVirtualRam.ReducedEditable = False
    Me.dfVirtualRam.ShowHelp = False
    Me.dfVirtualRam.Size = New System.Drawing.Size(277, 20)
    Me.dfVirtualRam.SubMask = ""
    Me.dfVirtualRam.TabIndex = 13
    Me.dfVirtualRam.TabStop = False
    Me.dfVirtualRam.TextOnlyEditable = False
    Me.dfVirtualRam.ToolTipText = ""
    Me.dfVirtualRam.Valence = 0
    Me.dfVirtualRam.Value = ""
    '
    'dfFreeRam
    '
    Me.dfFreeRam.AutoTime = False
    Me.dfFreeRam.BackColor = System.Drawing.SystemColors.Control
    Me.dfFreeRam.Code = Nothing
    Me.dfFreeRam.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfFreeRam.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfFreeRam.Editable = False
    Me.dfFreeRam.ErrorProvider = True
    Me.dfFreeRam.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfFreeRam.FitToGrid = False
    Me.dfFreeRam.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfFreeRam.FixLanguage = False
    Me.dfFreeRam.Format = ""
    Me.dfFreeRam.HelpKeyword = Nothing
    Me.dfFreeRam.HelpNamespace = Nothing
    Me.dfFreeRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfFreeRam.HelpString = Nothing
    Me.dfFreeRam.Location = New System.Drawing.Point(557, 128)
    Me.dfFreeRam.Mark = False
    Me.dfFreeRam.Mask = ""
    Me.dfFreeRam.MaxValue = 0
    Me.dfFreeRam.MinValue = 0
    Me.dfFreeRam.Name = "dfFreeRam"
    Me.dfFreeRam.OldName = ""
    Me.dfFreeRam.PrimaryKey = False
    Me.dfFreeRam.PrimaryKeyIndex = 0
    Me.dfFreeRam.ReadOnly = True
    Me.dfFreeRam.ReadOnlyField = True
    Me.dfFreeRam.ReducedEditable = False
    Me.dfFreeRam.ShowHelp = False
    Me.dfFreeRam.Size = New System.Drawing.Size(277, 20)
    Me.dfFreeRam.SubMask = ""
    Me.dfFreeRam.TabIndex = 23
    Me.dfFreeRam.TabStop = False
    Me.dfFreeRam.TextOnlyEditable = False
    Me.dfFreeRam.ToolTipText = ""
    Me.dfFreeRam.Valence = 0
    Me.dfFreeRam.Value = ""
    '
    'lbFreeRam
    '
    Me.lbFreeRam.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbFreeRam.Editable = False
    Me.lbFreeRam.FitToGrid = False
    Me.lbFreeRam.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbFreeRam.FixLanguage = False
    Me.lbFreeRam.Glass = False
    Me.lbFreeRam.Heading = False
    Me.lbFreeRam.HelpKeyword = Nothing
    Me.lbFreeRam.HelpNamespace = Nothing
    Me.lbFreeRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbFreeRam.HelpString = Nothing
    Me.lbFreeRam.Location = New System.Drawing.Point(428, 131)
    Me.lbFreeRam.Mark = False
    Me.lbFreeRam.Name = "lbFreeRam"
    Me.lbFreeRam.ReducedEditable = False
    Me.lbFreeRam.ShowHelp = False
    Me.lbFreeRam.Size = New System.Drawing.Size(121, 16)
    Me.lbFreeRam.TabIndex = 22
    Me.lbFreeRam.Text = "Verfügbares RAM"
    Me.lbFreeRam.TextOnlyEditable = False
    '
    'lbRam
    '
    Me.lbRam.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbRam.Editable = False
    Me.lbRam.FitToGrid = False
    Me.lbRam.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbRam.FixLanguage = False
    Me.lbRam.Glass = False
    Me.lbRam.Heading = False
    Me.lbRam.HelpKeyword = Nothing
    Me.lbRam.HelpNamespace = Nothing
    Me.lbRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbRam.HelpString = Nothing
    Me.lbRam.Location = New System.Drawing.Point(7, 131)
    Me.lbRam.Mark = False
    Me.lbRam.Name = "lbRam"
    Me.lbRam.ReducedEditable = False
    Me.lbRam.ShowHelp = False
    Me.lbRam.Size = New System.Drawing.Size(121, 16)
    Me.lbRam.TabIndex = 8
    Me.lbRam.Text = "RAM"
    Me.lbRam.TextOnlyEditable = False
    '
    'dfRam
    '
    Me.dfRam.AutoTime = False
    Me.dfRam.BackColor = System.Drawing.SystemColors.Control
    Me.dfRam.Code = Nothing
    Me.dfRam.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfRam.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfRam.Editable = False
    Me.dfRam.ErrorProvider = True
    Me.dfRam.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfRam.FitToGrid = False
    Me.dfRam.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfRam.FixLanguage = False
    Me.dfRam.Format = ""
    Me.dfRam.HelpKeyword = Nothing
    Me.dfRam.HelpNamespace = Nothing
    Me.dfRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfRam.HelpString = Nothing
    Me.dfRam.Location = New System.Drawing.Point(133, 128)
    Me.dfRam.Mark = False
    Me.dfRam.Mask = ""
    Me.dfRam.MaxValue = 0
    Me.dfRam.MinValue = 0
    Me.dfRam.Name = "dfRam"
    Me.dfRam.OldName = ""
    Me.dfRam.PrimaryKey = False
    Me.dfRam.PrimaryKeyIndex = 0
    Me.dfRam.ReadOnly = True
    Me.dfRam.ReadOnlyField = True
    Me.dfRam.ReducedEditable = False
    Me.dfRam.ShowHelp = False
    Me.dfRam.Size = New System.Drawing.Size(277, 20)
    Me.dfRam.SubMask = ""
    Me.dfRam.TabIndex = 9
    Me.dfRam.TabStop = False
    Me.dfRam.TextOnlyEditable = False
    Me.dfRam.ToolTipText = ""
    Me.dfRam.Valence = 0
    Me.dfRam.Value = ""
    '
    'lbBiosID
    '
    Me.lbBiosID.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbBiosID.Editable = False
    Me.lbBiosID.FitToGrid = False
    Me.lbBiosID.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbBiosID.FixLanguage = False
    Me.lbBiosID.Glass = False
    Me.lbBiosID.Heading = False
    Me.lbBiosID.HelpKeyword = Nothing
    Me.lbBiosID.HelpNamespace = Nothing
    Me.lbBiosID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbBiosID.HelpString = Nothing
    Me.lbBiosID.Location = New System.Drawing.Point(428, 78)
    Me.lbBiosID.Mark = False
    Me.lbBiosID.Name = "lbBiosID"
    Me.lbBiosID.ReducedEditable = False
    Me.lbBiosID.ShowHelp = False
    Me.lbBiosID.Size = New System.Drawing.Size(121, 16)
    Me.lbBiosID.TabIndex = 18
    Me.lbBiosID.Text = "Seriennummer"
    Me.lbBiosID.TextOnlyEditable = False
    '
    'dfBiosID
    '
    Me.dfBiosID.AutoTime = False
    Me.dfBiosID.BackColor = System.Drawing.SystemColors.Control
    Me.dfBiosID.Code = Nothing
    Me.dfBiosID.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfBiosID.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfBiosID.Editable = False
    Me.dfBiosID.ErrorProvider = True
    Me.dfBiosID.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfBiosID.FitToGrid = False
    Me.dfBiosID.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfBiosID.FixLanguage = False
    Me.dfBiosID.Format = ""
    Me.dfBiosID.HelpKeyword = Nothing
    Me.dfBiosID.HelpNamespace = Nothing
    Me.dfBiosID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfBiosID.HelpString = Nothing
    Me.dfBiosID.Location = New System.Drawing.Point(557, 75)
    Me.dfBiosID.Mark = False
    Me.dfBiosID.Mask = ""
    Me.dfBiosID.MaxValue = 0
    Me.dfBiosID.MinValue = 0
    Me.dfBiosID.Name = "dfBiosID"
    Me.dfBiosID.OldName = ""
    Me.dfBiosID.PrimaryKey = False
    Me.dfBiosID.PrimaryKeyIndex = 0
    Me.dfBiosID.ReadOnly = True
    Me.dfBiosID.ReadOnlyField = True
    Me.dfBiosID.ReducedEditable = False
    Me.dfBiosID.ShowHelp = False
    Me.dfBiosID.Size = New System.Drawing.Size(277, 20)
    Me.dfBiosID.SubMask = ""
    Me.dfBiosID.TabIndex = 19
    Me.dfBiosID.TabStop = False
    Me.dfBiosID.TextOnlyEditable = False
    Me.dfBiosID.ToolTipText = ""
    Me.dfBiosID.Valence = 0
    Me.dfBiosID.Value = ""
    '
    'lbBiosReleaseDate
    '
    Me.lbBiosReleaseDate.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbBiosReleaseDate.Editable = False
    Me.lbBiosReleaseDate.FitToGrid = False
    Me.lbBiosReleaseDate.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbBiosReleaseDate.FixLanguage = False
    Me.lbBiosReleaseDate.Glass = False
    Me.lbBiosReleaseDate.Heading = False
    Me.lbBiosReleaseDate.HelpKeyword = Nothing
    Me.lbBiosReleaseDate.HelpNamespace = Nothing
    Me.lbBiosReleaseDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbBiosReleaseDate.HelpString = Nothing
    Me.lbBiosReleaseDate.Location = New System.Drawing.Point(428, 104)
    Me.lbBiosReleaseDate.Mark = False
    Me.lbBiosReleaseDate.Name = "lbBiosReleaseDate"
    Me.lbBiosReleaseDate.ReducedEditable = False
    Me.lbBiosReleaseDate.ShowHelp = False
    Me.lbBiosReleaseDate.Size = New System.Drawing.Size(121, 16)
    Me.lbBiosReleaseDate.TabIndex = 20
    Me.lbBiosReleaseDate.Text = "Datum"
    Me.lbBiosReleaseDate.TextOnlyEditable = False
    '
    'lbPCManufacturer
    '
    Me.lbPCManufacturer.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbPCManufacturer.Editable = False
    Me.lbPCManufacturer.FitToGrid = False
    Me.lbPCManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbPCManufacturer.FixLanguage = False
    Me.lbPCManufacturer.Glass = False
    Me.lbPCManufacturer.Heading = False
    Me.lbPCManufacturer.HelpKeyword = Nothing
    Me.lbPCManufacturer.HelpNamespace = Nothing
    Me.lbPCManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbPCManufacturer.HelpString = Nothing
    Me.lbPCManufacturer.Location = New System.Drawing.Point(6, 27)
    Me.lbPCManufacturer.Mark = False
    Me.lbPCManufacturer.Name = "lbPCManufacturer"
    Me.lbPCManufacturer.ReducedEditable = False
    Me.lbPCManufacturer.ShowHelp = False
    Me.lbPCManufacturer.Size = New System.Drawing.Size(121, 16)
    Me.lbPCManufacturer.TabIndex = 0
    Me.lbPCManufacturer.Text = "PC-Hersteller"
    Me.lbPCManufacturer.TextOnlyEditable = False
    '
    'dfBiosReleaseDate
    '
    Me.dfBiosReleaseDate.AutoTime = False
    Me.dfBiosReleaseDate.BackColor = System.Drawing.SystemColors.Control
    Me.dfBiosReleaseDate.Code = Nothing
    Me.dfBiosReleaseDate.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfBiosReleaseDate.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfBiosReleaseDate.Editable = False
    Me.dfBiosReleaseDate.ErrorProvider = True
    Me.dfBiosReleaseDate.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfBiosReleaseDate.FitToGrid = False
    Me.dfBiosReleaseDate.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfBiosReleaseDate.FixLanguage = False
    Me.dfBiosReleaseDate.Format = ""
    Me.dfBiosReleaseDate.HelpKeyword = Nothing
    Me.dfBiosReleaseDate.HelpNamespace = Nothing
    Me.dfBiosReleaseDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfBiosReleaseDate.HelpString = Nothing
    Me.dfBiosReleaseDate.Location = New System.Drawing.Point(557, 101)
    Me.dfBiosReleaseDate.Mark = False
    Me.dfBiosReleaseDate.Mask = ""
    Me.dfBiosReleaseDate.MaxValue = 0
    Me.dfBiosReleaseDate.MinValue = 0
    Me.dfBiosReleaseDate.Name = "dfBiosReleaseDate"
    Me.dfBiosReleaseDate.OldName = ""
    Me.dfBiosReleaseDate.PrimaryKey = False
    Me.dfBiosReleaseDate.PrimaryKeyIndex = 0
    Me.dfBiosReleaseDate.ReadOnly = True
    Me.dfBiosReleaseDate.ReadOnlyField = True
    Me.dfBiosReleaseDate.ReducedEditable = False
    Me.dfBiosReleaseDate.ShowHelp = False
    Me.dfBiosReleaseDate.Size = New System.Drawing.Size(277, 20)
    Me.dfBiosReleaseDate.SubMask = ""
    Me.dfBiosReleaseDate.TabIndex = 21
    Me.dfBiosReleaseDate.TabStop = False
    Me.dfBiosReleaseDate.TextOnlyEditable = False
    Me.dfBiosReleaseDate.ToolTipText = ""
    Me.dfBiosReleaseDate.Valence = 0
    Me.dfBiosReleaseDate.Value = ""
    '
    'dfPCManufacturer
    '
    Me.dfPCManufacturer.AutoTime = False
    Me.dfPCManufacturer.BackColor = System.Drawing.SystemColors.Control
    Me.dfPCManufacturer.Code = Nothing
    Me.dfPCManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfPCManufacturer.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfPCManufacturer.Editable = False
    Me.dfPCManufacturer.ErrorProvider = True
    Me.dfPCManufacturer.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfPCManufacturer.FitToGrid = False
    Me.dfPCManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfPCManufacturer.FixLanguage = False
    Me.dfPCManufacturer.Format = ""
    Me.dfPCManufacturer.HelpKeyword = Nothing
    Me.dfPCManufacturer.HelpNamespace = Nothing
    Me.dfPCManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfPCManufacturer.HelpString = Nothing
    Me.dfPCManufacturer.Location = New System.Drawing.Point(133, 24)
    Me.dfPCManufacturer.Mark = False
    Me.dfPCManufacturer.Mask = ""
    Me.dfPCManufacturer.MaxValue = 0
    Me.dfPCManufacturer.MinValue = 0
    Me.dfPCManufacturer.Name = "dfPCManufacturer"
    Me.dfPCManufacturer.OldName = ""
    Me.dfPCManufacturer.PrimaryKey = False
    Me.dfPCManufacturer.PrimaryKeyIndex = 0
    Me.dfPCManufacturer.ReadOnly = True
    Me.dfPCManufacturer.ReadOnlyField = True
    Me.dfPCManufacturer.ReducedEditable = False
    Me.dfPCManufacturer.ShowHelp = False
    Me.dfPCManufacturer.Size = New System.Drawing.Size(277, 20)
    Me.dfPCManufacturer.SubMask = ""
    Me.dfPCManufacturer.TabIndex = 1
    Me.dfPCManufacturer.TabStop = False
    Me.dfPCManufacturer.TextOnlyEditable = False
    Me.dfPCManufacturer.ToolTipText = ""
    Me.dfPCManufacturer.Valence = 0
    Me.dfPCManufacturer.Value = ""
    '
    'lbBiosVersion
    '
    Me.lbBiosVersion.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbBiosVersion.Editable = False
    Me.lbBiosVersion.FitToGrid = False
    Me.lbBiosVersion.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbBiosVersion.FixLanguage = False
    Me.lbBiosVersion.Glass = False
    Me.lbBiosVersion.Heading = False
    Me.lbBiosVersion.HelpKeyword = Nothing
    Me.lbBiosVersion.HelpNamespace = Nothing
    Me.lbBiosVersion.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbBiosVersion.HelpString = Nothing
    Me.lbBiosVersion.Location = New System.Drawing.Point(6, 104)
    Me.lbBiosVersion.Mark = False
    Me.lbBiosVersion.Name = "lbBiosVersion"
    Me.lbBiosVersion.ReducedEditable = False
    Me.lbBiosVersion.ShowHelp = False
    Me.lbBiosVersion.Size = New System.Drawing.Size(121, 16)
    Me.lbBiosVersion.TabIndex = 6
    Me.lbBiosVersion.Text = "Version"
    Me.lbBiosVersion.TextOnlyEditable = False
    '
    'dfPCModel
    '
    Me.dfPCModel.AutoTime = False
    Me.dfPCModel.BackColor = System.Drawing.SystemColors.Control
    Me.dfPCModel.Code = Nothing
    Me.dfPCModel.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfPCModel.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfPCModel.Editable = False
    Me.dfPCModel.ErrorProvider = True
    Me.dfPCModel.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfPCModel.FitToGrid = False
    Me.dfPCModel.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfPCModel.FixLanguage = False
    Me.dfPCModel.Format = ""
    Me.dfPCModel.HelpKeyword = Nothing
    Me.dfPCModel.HelpNamespace = Nothing
    Me.dfPCModel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfPCModel.HelpString = Nothing
    Me.dfPCModel.Location = New System.Drawing.Point(557, 24)
    Me.dfPCModel.Mark = False
    Me.dfPCModel.Mask = ""
    Me.dfPCModel.MaxValue = 0
    Me.dfPCModel.MinValue = 0
    Me.dfPCModel.Name = "dfPCModel"
    Me.dfPCModel.OldName = ""
    Me.dfPCModel.PrimaryKey = False
    Me.dfPCModel.PrimaryKeyIndex = 0
    Me.dfPCModel.ReadOnly = True
    Me.dfPCModel.ReadOnlyField = True
    Me.dfPCModel.ReducedEditable = False
    Me.dfPCModel.ShowHelp = False
    Me.dfPCModel.Size = New System.Drawing.Size(277, 20)
    Me.dfPCModel.SubMask = ""
    Me.dfPCModel.TabIndex = 15
    Me.dfPCModel.TabStop = False
    Me.dfPCModel.TextOnlyEditable = False
    Me.dfPCModel.ToolTipText = ""
    Me.dfPCModel.Valence = 0
    Me.dfPCModel.Value = ""
    '
    'dfBiosVersion
    '
    Me.dfBiosVersion.AutoTime = False
    Me.dfBiosVersion.BackColor = System.Drawing.SystemColors.Control
    Me.dfBiosVersion.Code = Nothing
    Me.dfBiosVersion.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfBiosVersion.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfBiosVersion.Editable = False
    Me.dfBiosVersion.ErrorProvider = True
    Me.dfBiosVersion.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfBiosVersion.FitToGrid = False
    Me.dfBiosVersion.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfBiosVersion.FixLanguage = False
    Me.dfBiosVersion.Format = ""
    Me.dfBiosVersion.HelpKeyword = Nothing
    Me.dfBiosVersion.HelpNamespace = Nothing
    Me.dfBiosVersion.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfBiosVersion.HelpString = Nothing
    Me.dfBiosVersion.Location = New System.Drawing.Point(133, 102)
    Me.dfBiosVersion.Mark = False
    Me.dfBiosVersion.Mask = ""
    Me.dfBiosVersion.MaxValue = 0
    Me.dfBiosVersion.MinValue = 0
    Me.dfBiosVersion.Name = "dfBiosVersion"
    Me.dfBiosVersion.OldName = ""
    Me.dfBiosVersion.PrimaryKey = False
    Me.dfBiosVersion.PrimaryKeyIndex = 0
    Me.dfBiosVersion.ReadOnly = True
    Me.dfBiosVersion.ReadOnlyField = True
    Me.dfBiosVersion.ReducedEditable = False
    Me.dfBiosVersion.ShowHelp = False
    Me.dfBiosVersion.Size = New System.Drawing.Size(277, 20)
    Me.dfBiosVersion.SubMask = ""
    Me.dfBiosVersion.TabIndex = 7
    Me.dfBiosVersion.TabStop = False
    Me.dfBiosVersion.TextOnlyEditable = False
    Me.dfBiosVersion.ToolTipText = ""
    Me.dfBiosVersion.Valence = 0
    Me.dfBiosVersion.Value = ""
    '
    'lbPCModel
    '
    Me.lbPCModel.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbPCModel.Editable = False
    Me.lbPCModel.FitToGrid = False
    Me.lbPCModel.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbPCModel.FixLanguage = False
    Me.lbPCModel.Glass = False
    Me.lbPCModel.Heading = False
    Me.lbPCModel.HelpKeyword = Nothing
    Me.lbPCModel.HelpNamespace = Nothing
    Me.lbPCModel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbPCModel.HelpString = Nothing
    Me.lbPCModel.Location = New System.Drawing.Point(428, 27)
    Me.lbPCModel.Mark = False
    Me.lbPCModel.Name = "lbPCModel"
    Me.lbPCModel.ReducedEditable = False
    Me.lbPCModel.ShowHelp = False
    Me.lbPCModel.Size = New System.Drawing.Size(121, 16)
    Me.lbPCModel.TabIndex = 14
    Me.lbPCModel.Text = "PC-Modell"
    Me.lbPCModel.TextOnlyEditable = False
    '
    'lbBiosManufacturer
    '
    Me.lbBiosManufacturer.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbBiosManufacturer.Editable = False
    Me.lbBiosManufacturer.FitToGrid = False
    Me.lbBiosManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbBiosManufacturer.FixLanguage = False
    Me.lbBiosManufacturer.Glass = False
    Me.lbBiosManufacturer.Heading = False
    Me.lbBiosManufacturer.HelpKeyword = Nothing
    Me.lbBiosManufacturer.HelpNamespace = Nothing
    Me.lbBiosManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbBiosManufacturer.HelpString = Nothing
    Me.lbBiosManufacturer.Location = New System.Drawing.Point(428, 53)
    Me.lbBiosManufacturer.Mark = False
    Me.lbBiosManufacturer.Name = "lbBiosManufacturer"
    Me.lbBiosManufacturer.ReducedEditable = False
    Me.lbBiosManufacturer.ShowHelp = False
    Me.lbBiosManufacturer.Size = New System.Drawing.Size(121, 16)
    Me.lbBiosManufacturer.TabIndex = 16
    Me.lbBiosManufacturer.Text = "Bios-Hersteller"
    Me.lbBiosManufacturer.TextOnlyEditable = False
    '
    'dfManufacturer
    '
    Me.dfManufacturer.AcceptsTab = True
    Me.dfManufacturer.AutoTime = False
    Me.dfManufacturer.BackColor = System.Drawing.SystemColors.Control
    Me.dfManufacturer.Code = Nothing
    Me.dfManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfManufacturer.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfManufacturer.Editable = False
    Me.dfManufacturer.ErrorProvider = True
    Me.dfManufacturer.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfManufacturer.FitToGrid = False
    Me.dfManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfManufacturer.FixLanguage = False
    Me.dfManufacturer.Format = ""
    Me.dfManufacturer.HelpKeyword = Nothing
    Me.dfManufacturer.HelpNamespace = Nothing
    Me.dfManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfManufacturer.HelpString = Nothing
    Me.dfManufacturer.Location = New System.Drawing.Point(133, 50)
    Me.dfManufacturer.Mark = False
    Me.dfManufacturer.Mask = ""
    Me.dfManufacturer.MaxValue = 0
    Me.dfManufacturer.MinValue = 0
    Me.dfManufacturer.Name = "dfManufacturer"
    Me.dfManufacturer.OldName = ""
    Me.dfManufacturer.PrimaryKey = False
    Me.dfManufacturer.PrimaryKeyIndex = 0
    Me.dfManufacturer.ReadOnly = True
    Me.dfManufacturer.ReadOnlyField = True
    Me.dfManufacturer.ReducedEditable = False
    Me.dfManufacturer.ShowHelp = False
    Me.dfManufacturer.Size = New System.Drawing.Size(277, 20)
    Me.dfManufacturer.SubMask = ""
    Me.dfManufacturer.TabIndex = 3
    Me.dfManufacturer.TabStop = False
    Me.dfManufacturer.TextOnlyEditable = False
    Me.dfManufacturer.ToolTipText = ""
    Me.dfManufacturer.Valence = 0
    Me.dfManufacturer.Value = ""
    '
    'dfBiosManufacturer
    '
    Me.dfBiosManufacturer.AutoTime = False
    Me.dfBiosManufacturer.BackColor = System.Drawing.SystemColors.Control
    Me.dfBiosManufacturer.Code = Nothing
    Me.dfBiosManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfBiosManufacturer.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfBiosManufacturer.Editable = False
    Me.dfBiosManufacturer.ErrorProvider = True
    Me.dfBiosManufacturer.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfBiosManufacturer.FitToGrid = False
    Me.dfBiosManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfBiosManufacturer.FixLanguage = False
    Me.dfBiosManufacturer.Format = ""
    Me.dfBiosManufacturer.HelpKeyword = Nothing
    Me.dfBiosManufacturer.HelpNamespace = Nothing
    Me.dfBiosManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfBiosManufacturer.HelpString = Nothing
    Me.dfBiosManufacturer.Location = New System.Drawing.Point(557, 50)
    Me.dfBiosManufacturer.Mark = False
    Me.dfBiosManufacturer.Mask = ""
    Me.dfBiosManufacturer.MaxValue = 0
    Me.dfBiosManufacturer.MinValue = 0
    Me.dfBiosManufacturer.Name = "dfBiosManufacturer"
    Me.dfBiosManufacturer.OldName = ""
    Me.dfBiosManufacturer.PrimaryKey = False
    Me.dfBiosManufacturer.PrimaryKeyIndex = 0
    Me.dfBiosManufacturer.ReadOnly = True
    Me.dfBiosManufacturer.ReadOnlyField = True
    Me.dfBiosManufacturer.ReducedEditable = False
    Me.dfBiosManufacturer.ShowHelp = False
    Me.dfBiosManufacturer.Size = New System.Drawing.Size(277, 20)
    Me.dfBiosManufacturer.SubMask = ""
    Me.dfBiosManufacturer.TabIndex = 17
    Me.dfBiosManufacturer.TabStop = False
    Me.dfBiosManufacturer.TextOnlyEditable = False
    Me.dfBiosManufacturer.ToolTipText = ""
    Me.dfBiosManufacturer.Valence = 0
    Me.dfBiosManufacturer.Value = ""
    '
    'lbManufacturer
    '
    Me.lbManufacturer.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbManufacturer.Editable = False
    Me.lbManufacturer.FitToGrid = False
    Me.lbManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbManufacturer.FixLanguage = False
    Me.lbManufacturer.Glass = False
    Me.lbManufacturer.Heading = False
    Me.lbManufacturer.HelpKeyword = Nothing
    Me.lbManufacturer.HelpNamespace = Nothing
    Me.lbManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbManufacturer.HelpString = Nothing
    Me.lbManufacturer.Location = New System.Drawing.Point(6, 53)
    Me.lbManufacturer.Mark = False
    Me.lbManufacturer.Name = "lbManufacturer"
    Me.lbManufacturer.ReducedEditable = False
    Me.lbManufacturer.ShowHelp = False
    Me.lbManufacturer.Size = New System.Drawing.Size(121, 16)
    Me.lbManufacturer.TabIndex = 2
    Me.lbManufacturer.Text = "Mainbord-Hersteller"
    Me.lbManufacturer.TextOnlyEditable = False
    '
    'lbBiosName
    '
    Me.lbBiosName.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbBiosName.Editable = False
    Me.lbBiosName.FitToGrid = False
    Me.lbBiosName.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbBiosName.FixLanguage = False
    Me.lbBiosName.Glass = False
    Me.lbBiosName.Heading = False
    Me.lbBiosName.HelpKeyword = Nothing
    Me.lbBiosName.HelpNamespace = Nothing
    Me.lbBiosName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbBiosName.HelpString = Nothing
    Me.lbBiosName.Location = New System.Drawing.Point(6, 78)
    Me.lbBiosName.Mark = False
    Me.lbBiosName.Name = "lbBiosName"
    Me.lbBiosName.ReducedEditable = False
    Me.lbBiosName.ShowHelp = False
    Me.lbBiosName.Size = New System.Drawing.Size(121, 16)
    Me.lbBiosName.TabIndex = 4
    Me.lbBiosName.Text = "Bios"
    Me.lbBiosName.TextOnlyEditable = False
    '
    'dfBiosName
    '
    Me.dfBiosName.AutoTime = False
    Me.dfBiosName.BackColor = System.Drawing.SystemColors.Control
    Me.dfBiosName.Code = Nothing
    Me.dfBiosName.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfBiosName.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfBiosName.Editable = False
    Me.dfBiosName.ErrorProvider = True
    Me.dfBiosName.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfBiosName.FitToGrid = False
    Me.dfBiosName.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfBiosName.FixLanguage = False
    Me.dfBiosName.Format = ""
    Me.dfBiosName.HelpKeyword = Nothing
    Me.dfBiosName.HelpNamespace = Nothing
    Me.dfBiosName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfBiosName.HelpString = Nothing
    Me.dfBiosName.Location = New System.Drawing.Point(133, 76)
    Me.dfBiosName.Mark = False
    Me.dfBiosName.Mask = ""
    Me.dfBiosName.MaxValue = 0
    Me.dfBiosName.MinValue = 0
    Me.dfBiosName.Name = "dfBiosName"
    Me.dfBiosName.OldName = ""
    Me.dfBiosName.PrimaryKey = False
    Me.dfBiosName.PrimaryKeyIndex = 0
    Me.dfBiosName.ReadOnly = True
    Me.dfBiosName.ReadOnlyField = True
    Me.dfBiosName.ReducedEditable = False
    Me.dfBiosName.ShowHelp = False
    Me.dfBiosName.Size = New System.Drawing.Size(277, 20)
    Me.dfBiosName.SubMask = ""
    Me.dfBiosName.TabIndex = 5
    Me.dfBiosName.TabStop = False
    Me.dfBiosName.TextOnlyEditable = False
    Me.dfBiosName.ToolTipText = ""
    Me.dfBiosName.Valence = 0
    Me.dfBiosName.Value = ""
    '
    'frPorts
    '
    Me.frPorts.Controls.Add(Me.cbIsMouseWeel)
    Me.frPorts.Controls.Add(Me.lbParallelPorts)
    Me.frPorts.Controls.Add(Me.lbIsMouseWeel)
    Me.frPorts.Controls.Add(Me.coParallelPorts)
    Me.frPorts.Controls.Add(Me.coSerialPorts)
    Me.frPorts.Controls.Add(Me.lbSerialPorts)
    Me.frPorts.Controls.Add(Me.coOpticalDrives)
    Me.frPorts.Controls.Add(Me.lbOpticalDrives)
    Me.frPorts.Controls.Add(Me.coDrives)
    Me.frPorts.Controls.Add(Me.lbDrives)
    Me.frPorts.Cursor = System.Windows.Forms.Cursors.Default
    Me.frPorts.Editable = False
    Me.frPorts.FitToGrid = False
    Me.frPorts.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.frPorts.FixLanguage = False
    Me.frPorts.Glass = False
    Me.frPorts.Location = New System.Drawing.Point(5, 360)
    Me.frPorts.Mark = False
    Me.frPorts.Name = "frPorts"
    Me.frPorts.ReducedEditable = False
    Me.frPorts.Root = False
    Me.frPorts.Size = New System.Drawing.Size(840, 81)
    Me.frPorts.TabIndex = 2
    Me.frPorts.TabStop = False
    Me.frPorts.Text = "Ports und Speichermedien"
    Me.frPorts.TextOnlyEditable = False
    Me.frPorts.TranslateDeleteQuestion = ""
    '
    'cbIsMouseWeel
    '
    Me.cbIsMouseWeel.AutoCheck = False
    Me.cbIsMouseWeel.AutoSize = True
    Me.cbIsMouseWeel.Code = Nothing
    Me.cbIsMouseWeel.Cursor = System.Windows.Forms.Cursors.Default
    Me.cbIsMouseWeel.Editable = False
    Me.cbIsMouseWeel.FitToGrid = False
    Me.cbIsMouseWeel.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.cbIsMouseWeel.FixLanguage = False
    Me.cbIsMouseWeel.Glass = False
    Me.cbIsMouseWeel.HelpKeyword = Nothing
    Me.cbIsMouseWeel.HelpNamespace = Nothing
    Me.cbIsMouseWeel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.cbIsMouseWeel.HelpString = Nothing
    Me.cbIsMouseWeel.Location = New System.Drawing.Point(282, 28)
    Me.cbIsMouseWeel.Mark = False
    Me.cbIsMouseWeel.Name = "cbIsMouseWeel"
    Me.cbIsMouseWeel.OldName = ""
    Me.cbIsMouseWeel.ReducedEditable = False
    Me.cbIsMouseWeel.ShowHelp = False
    Me.cbIsMouseWeel.Size = New System.Drawing.Size(15, 14)
    Me.cbIsMouseWeel.TabIndex = 5
    Me.cbIsMouseWeel.TextOnlyEditable = False
    Me.cbIsMouseWeel.ToolTipText = ""
    Me.cbIsMouseWeel.UseVisualStyleBackColor = True
    '
    'lbIsMouseWeel
    '
    Me.lbIsMouseWeel.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbIsMouseWeel.Editable = False
    Me.lbIsMouseWeel.FitToGrid = False
    Me.lbIsMouseWeel.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbIsMouseWeel.FixLanguage = False
    Me.lbIsMouseWeel.Glass = False
    Me.lbIsMouseWeel.Heading = False
    Me.lbIsMouseWeel.HelpKeyword = Nothing
    Me.lbIsMouseWeel.HelpNamespace = Nothing
    Me.lbIsMouseWeel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbIsMouseWeel.HelpString = Nothing
    Me.lbIsMouseWeel.Location = New System.Drawing.Point(219, 28)
    Me.lbIsMouseWeel.Mark = False
    Me.lbIsMouseWeel.Name = "lbIsMouseWeel"
    Me.lbIsMouseWeel.ReducedEditable = False
    Me.lbIsMouseWeel.ShowHelp = False
    Me.lbIsMouseWeel.Size = New System.Drawing.Size(53, 16)
    Me.lbIsMouseWeel.TabIndex = 4
    Me.lbIsMouseWeel.Text = "Mausrad"
    Me.lbIsMouseWeel.TextOnlyEditable = False
    '
    'frCpu
    '
    Me.frCpu.Controls.Add(Me.dfHTCpu)
    Me.frCpu.Controls.Add(Me.lbHTCpu)
    Me.frCpu.Controls.Add(Me.dfRealCPU)
    Me.frCpu.Controls.Add(Me.lbRealCPU)
    Me.frCpu.Controls.Add(Me.lbCPUCoreCount)
    Me.frCpu.Controls.Add(Me.dfCPUCoreCount)
    Me.frCpu.Controls.Add(Me.lbCPUCount)
    Me.frCpu.Controls.Add(Me.coSocketDesignation)
    Me.frCpu.Controls.Add(Me.dfCPUCount)
    Me.frCpu.Controls.Add(Me.lbSocketDesignation)
    Me.frCpu.Controls.Add(Me.coCurrentClockSpeed)
    Me.frCpu.Controls.Add(Me.lbCurrentClockSpeed)
    Me.frCpu.Controls.Add(Me.coMaxClockSpeed)
    Me.frCpu.Controls.Add(Me.lbMaxClockSpeed)
    Me.frCpu.Controls.Add(Me.coProcessorId)
    Me.frCpu.Controls.Add(Me.lbProcessorId)
    Me.frCpu.Controls.Add(Me.coProcessorManufacturer)
    Me.frCpu.Controls.Add(Me.lbProcessorManufacturer)
    Me.frCpu.Controls.Add(Me.coProcessorDescription)
    Me.frCpu.Controls.Add(Me.lbProcessorDescription)
    Me.frCpu.Controls.Add(Me.coProcessorName)
    Me.frCpu.Controls.Add(Me.lbProcessorName)
    Me.frCpu.Cursor = System.Windows.Forms.Cursors.Default
    Me.frCpu.Editable = False
    Me.frCpu.FitToGrid = False
    Me.frCpu.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.frCpu.FixLanguage = False
    Me.frCpu.Glass = False
    Me.frCpu.Location = New System.Drawing.Point(5, 218)
    Me.frCpu.Mark = False
    Me.frCpu.Name = "frCpu"
    Me.frCpu.ReducedEditable = False
    Me.frCpu.Root = False
    Me.frCpu.Size = New System.Drawing.Size(840, 136)
    Me.frCpu.TabIndex = 1
    Me.frCpu.TabStop = False
    Me.frCpu.Text = "Prozessor"
    Me.frCpu.TextOnlyEditable = False
    Me.frCpu.TranslateDeleteQuestion = ""
    '
    'dfHTCpu
    '
    Me.dfHTCpu.AutoTime = False
    Me.dfHTCpu.BackColor = System.Drawing.SystemColors.Control
    Me.dfHTCpu.Code = Nothing
    Me.dfHTCpu.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfHTCpu.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfHTCpu.Editable = False
    Me.dfHTCpu.ErrorProvider = True
    Me.dfHTCpu.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfHTCpu.FitToGrid = False
    Me.dfHTCpu.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfHTCpu.FixLanguage = False
    Me.dfHTCpu.Format = ""
    Me.dfHTCpu.HelpKeyword = Nothing
    Me.dfHTCpu.HelpNamespace = Nothing
    Me.dfHTCpu.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfHTCpu.HelpString = Nothing
    Me.dfHTCpu.Location = New System.Drawing.Point(375, 19)
    Me.dfHTCpu.Mark = False
    Me.dfHTCpu.Mask = ""
    Me.dfHTCpu.MaxValue = 0
    Me.dfHTCpu.MinValue = 0
    Me.dfHTCpu.Name = "dfHTCpu"
    Me.dfHTCpu.OldName = ""
    Me.dfHTCpu.PrimaryKey = False
    Me.dfHTCpu.PrimaryKeyIndex = 0
    Me.dfHTCpu.ReadOnly = True
    Me.dfHTCpu.ReadOnlyField = True
    Me.dfHTCpu.ReducedEditable = False
    Me.dfHTCpu.ShowHelp = False
    Me.dfHTCpu.Size = New System.Drawing.Size(35, 20)
    Me.dfHTCpu.SubMask = ""
    Me.dfHTCpu.TabIndex = 7
    Me.dfHTCpu.TabStop = False
    Me.dfHTCpu.TextOnlyEditable = False
    Me.dfHTCpu.ToolTipText = ""
    Me.dfHTCpu.Valence = 0
    Me.dfHTCpu.Value = ""
    '
    'lbHTCpu
    '
    Me.lbHTCpu.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbHTCpu.Editable = False
    Me.lbHTCpu.FitToGrid = False
    Me.lbHTCpu.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbHTCpu.FixLanguage = False
    Me.lbHTCpu.Glass = False
    Me.lbHTCpu.Heading = False
    Me.lbHTCpu.HelpKeyword = Nothing
    Me.lbHTCpu.HelpNamespace = Nothing
    Me.lbHTCpu.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbHTCpu.HelpString = Nothing
    Me.lbHTCpu.Location = New System.Drawing.Point(344, 21)
    Me.lbHTCpu.Mark = False
    Me.lbHTCpu.Name = "lbHTCpu"
    Me.lbHTCpu.ReducedEditable = False
    Me.lbHTCpu.ShowHelp = False
    Me.lbHTCpu.Size = New System.Drawing.Size(25, 16)
    Me.lbHTCpu.TabIndex = 6
    Me.lbHTCpu.Text = "HT"
    Me.lbHTCpu.TextOnlyEditable = False
    '
    'dfRealCPU
    '
    Me.dfRealCPU.AutoTime = False
    Me.dfRealCPU.BackColor = System.Drawing.SystemColors.Control
    Me.dfRealCPU.Code = Nothing
    Me.dfRealCPU.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfRealCPU.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfRealCPU.Editable = False
    Me.dfRealCPU.ErrorProvider = True
    Me.dfRealCPU.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfRealCPU.FitToGrid = False
    Me.dfRealCPU.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfRealCPU.FixLanguage = False
    Me.dfRealCPU.Format = ""
    Me.dfRealCPU.HelpKeyword = Nothing
    Me.dfRealCPU.HelpNamespace = Nothing
    Me.dfRealCPU.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfRealCPU.HelpString = Nothing
    Me.dfRealCPU.Location = New System.Drawing.Point(303, 19)
    Me.dfRealCPU.Mark = False
    Me.dfRealCPU.Mask = ""
    Me.dfRealCPU.MaxValue = 0
    Me.dfRealCPU.MinValue = 0
    Me.dfRealCPU.Name = "dfRealCPU"
    Me.dfRealCPU.OldName = ""
    Me.dfRealCPU.PrimaryKey = False
    Me.dfRealCPU.PrimaryKeyIndex = 0
    Me.dfRealCPU.ReadOnly = True
    Me.dfRealCPU.ReadOnlyField = True
    Me.dfRealCPU.ReducedEditable = False
    Me.dfRealCPU.ShowHelp = False
    Me.dfRealCPU.Size = New System.Drawing.Size(35, 20)
    Me.dfRealCPU.SubMask = ""
    Me.dfRealCPU.TabIndex = 5
    Me.dfRealCPU.TabStop = False
    Me.dfRealCPU.TextOnlyEditable = False
    Me.dfRealCPU.ToolTipText = ""
    Me.dfRealCPU.Valence = 0
    Me.dfRealCPU.Value = ""
    '
    'lbRealCPU
    '
    Me.lbRealCPU.Cursor = System.Windows.Forms.Cursors.Default
  End Sub
End Class
