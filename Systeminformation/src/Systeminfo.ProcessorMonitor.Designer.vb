Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'lbRealCPU
        '
        Me.lbRealCPU.Editable = False
        Me.lbRealCPU.FitToGrid = False
        Me.lbRealCPU.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbRealCPU.FixLanguage = False
        Me.lbRealCPU.Glass = False
        Me.lbRealCPU.Heading = False
        Me.lbRealCPU.HelpKeyword = Nothing
        Me.lbRealCPU.HelpNamespace = Nothing
        Me.lbRealCPU.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbRealCPU.HelpString = Nothing
        Me.lbRealCPU.Location = New System.Drawing.Point(264, 21)
        Me.lbRealCPU.Mark = False
        Me.lbRealCPU.Name = "lbRealCPU"
        Me.lbRealCPU.ReducedEditable = False
        Me.lbRealCPU.ShowHelp = False
        Me.lbRealCPU.Size = New System.Drawing.Size(33, 16)
        Me.lbRealCPU.TabIndex = 4
        Me.lbRealCPU.Text = "Real"
        Me.lbRealCPU.TextOnlyEditable = False
        '
        'lbCPUCoreCount
        '
        Me.lbCPUCoreCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCPUCoreCount.Editable = False
        Me.lbCPUCoreCount.FitToGrid = False
        Me.lbCPUCoreCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCPUCoreCount.FixLanguage = False
        Me.lbCPUCoreCount.Glass = False
        Me.lbCPUCoreCount.Heading = False
        Me.lbCPUCoreCount.HelpKeyword = Nothing
        Me.lbCPUCoreCount.HelpNamespace = Nothing
        Me.lbCPUCoreCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCPUCoreCount.HelpString = Nothing
        Me.lbCPUCoreCount.Location = New System.Drawing.Point(174, 21)
        Me.lbCPUCoreCount.Mark = False
        Me.lbCPUCoreCount.Name = "lbCPUCoreCount"
        Me.lbCPUCoreCount.ReducedEditable = False
        Me.lbCPUCoreCount.ShowHelp = False
        Me.lbCPUCoreCount.Size = New System.Drawing.Size(41, 16)
        Me.lbCPUCoreCount.TabIndex = 2
        Me.lbCPUCoreCount.Text = "Kerne"
        Me.lbCPUCoreCount.TextOnlyEditable = False
        '
        'dfCPUCoreCount
        '
        Me.dfCPUCoreCount.AutoTime = False
        Me.dfCPUCoreCount.BackColor = System.Drawing.SystemColors.Control
        Me.dfCPUCoreCount.Code = Nothing
        Me.dfCPUCoreCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCPUCoreCount.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCPUCoreCount.Editable = False
        Me.dfCPUCoreCount.ErrorProvider = True
        Me.dfCPUCoreCount.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCPUCoreCount.FitToGrid = False
        Me.dfCPUCoreCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCPUCoreCount.FixLanguage = False
        Me.dfCPUCoreCount.Format = ""
        Me.dfCPUCoreCount.HelpKeyword = Nothing
        Me.dfCPUCoreCount.HelpNamespace = Nothing
        Me.dfCPUCoreCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCPUCoreCount.HelpString = Nothing
        Me.dfCPUCoreCount.Location = New System.Drawing.Point(221, 19)
        Me.dfCPUCoreCount.Mark = False
        Me.dfCPUCoreCount.Mask = ""
        Me.dfCPUCoreCount.MaxValue = 0.0R
        Me.dfCPUCoreCount.MinValue = 0.0R
        Me.dfCPUCoreCount.Name = "dfCPUCoreCount"
        Me.dfCPUCoreCount.OldName = ""
        Me.dfCPUCoreCount.PrimaryKey = False
        Me.dfCPUCoreCount.PrimaryKeyIndex = 0
        Me.dfCPUCoreCount.ReadOnly = True
        Me.dfCPUCoreCount.ReadOnlyField = True
        Me.dfCPUCoreCount.ReducedEditable = False
        Me.dfCPUCoreCount.ShowHelp = False
        Me.dfCPUCoreCount.Size = New System.Drawing.Size(35, 20)
        Me.dfCPUCoreCount.SubMask = ""
        Me.dfCPUCoreCount.TabIndex = 3
        Me.dfCPUCoreCount.TabStop = False
        Me.dfCPUCoreCount.TextOnlyEditable = False
        Me.dfCPUCoreCount.ToolTipText = ""
        Me.dfCPUCoreCount.Valence = 0
        Me.dfCPUCoreCount.Value = ""
        '
        'lbCPUCount
        '
        Me.lbCPUCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCPUCount.Editable = False
        Me.lbCPUCount.FitToGrid = False
        Me.lbCPUCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCPUCount.FixLanguage = False
        Me.lbCPUCount.Glass = False
        Me.lbCPUCount.Heading = False
        Me.lbCPUCount.HelpKeyword = Nothing
        Me.lbCPUCount.HelpNamespace = Nothing
        Me.lbCPUCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCPUCount.HelpString = Nothing
        Me.lbCPUCount.Location = New System.Drawing.Point(7, 21)
        Me.lbCPUCount.Mark = False
        Me.lbCPUCount.Name = "lbCPUCount"
        Me.lbCPUCount.ReducedEditable = False
        Me.lbCPUCount.ShowHelp = False
        Me.lbCPUCount.Size = New System.Drawing.Size(121, 16)
        Me.lbCPUCount.TabIndex = 0
        Me.lbCPUCount.Text = "Anzahl"
        Me.lbCPUCount.TextOnlyEditable = False
        '
        'coSocketDesignation
        '
        Me.coSocketDesignation.AutoCompleteInList = False
        Me.coSocketDesignation.Code = Nothing
        Me.coSocketDesignation.DropDownListAlternativeDrawMode = False
        Me.coSocketDesignation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coSocketDesignation.Editable = False
        Me.coSocketDesignation.FitToGrid = False
        Me.coSocketDesignation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coSocketDesignation.FixLanguage = False
        Me.coSocketDesignation.HelpKeyword = Nothing
        Me.coSocketDesignation.HelpNamespace = Nothing
        Me.coSocketDesignation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coSocketDesignation.HelpString = Nothing
        Me.coSocketDesignation.LanguageBox = False
        Me.coSocketDesignation.Location = New System.Drawing.Point(557, 51)
        Me.coSocketDesignation.Mark = False
        Me.coSocketDesignation.Name = "coSocketDesignation"
        Me.coSocketDesignation.OldName = ""
        Me.coSocketDesignation.PrimaryKey = False
        Me.coSocketDesignation.PrimaryKeyIndex = 0
        Me.coSocketDesignation.PrimayKeyList = False
        Me.coSocketDesignation.PrimayKeyListEmptyEntry = False
        Me.coSocketDesignation.ReadOnly = False
        Me.coSocketDesignation.ReducedEditable = False
        Me.coSocketDesignation.ShowHelp = False
        Me.coSocketDesignation.Size = New System.Drawing.Size(277, 21)
        Me.coSocketDesignation.SqlStatement = Nothing
        Me.coSocketDesignation.TabIndex = 17
        Me.coSocketDesignation.TextOnlyEditable = False
        Me.coSocketDesignation.ToolTipText = ""
        '
        'dfCPUCount
        '
        Me.dfCPUCount.AutoTime = False
        Me.dfCPUCount.BackColor = System.Drawing.SystemColors.Control
        Me.dfCPUCount.Code = Nothing
        Me.dfCPUCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCPUCount.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCPUCount.Editable = False
        Me.dfCPUCount.ErrorProvider = True
        Me.dfCPUCount.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCPUCount.FitToGrid = False
        Me.dfCPUCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCPUCount.FixLanguage = False
        Me.dfCPUCount.Format = ""
        Me.dfCPUCount.HelpKeyword = Nothing
        Me.dfCPUCount.HelpNamespace = Nothing
        Me.dfCPUCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCPUCount.HelpString = Nothing
        Me.dfCPUCount.Location = New System.Drawing.Point(133, 19)
        Me.dfCPUCount.Mark = False
        Me.dfCPUCount.Mask = ""
        Me.dfCPUCount.MaxValue = 0.0R
        Me.dfCPUCount.MinValue = 0.0R
        Me.dfCPUCount.Name = "dfCPUCount"
        Me.dfCPUCount.OldName = ""
        Me.dfCPUCount.PrimaryKey = False
        Me.dfCPUCount.PrimaryKeyIndex = 0
        Me.dfCPUCount.ReadOnly = True
        Me.dfCPUCount.ReadOnlyField = True
        Me.dfCPUCount.ReducedEditable = False
        Me.dfCPUCount.ShowHelp = False
        Me.dfCPUCount.Size = New System.Drawing.Size(35, 20)
        Me.dfCPUCount.SubMask = ""
        Me.dfCPUCount.TabIndex = 1
        Me.dfCPUCount.TabStop = False
        Me.dfCPUCount.TextOnlyEditable = False
        Me.dfCPUCount.ToolTipText = ""
        Me.dfCPUCount.Valence = 0
        Me.dfCPUCount.Value = ""
        '
        'lbSocketDesignation
        '
        Me.lbSocketDesignation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSocketDesignation.Editable = False
        Me.lbSocketDesignation.FitToGrid = False
        Me.lbSocketDesignation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSocketDesignation.FixLanguage = False
        Me.lbSocketDesignation.Glass = False
        Me.lbSocketDesignation.Heading = False
        Me.lbSocketDesignation.HelpKeyword = Nothing
        Me.lbSocketDesignation.HelpNamespace = Nothing
        Me.lbSocketDesignation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSocketDesignation.HelpString = Nothing
        Me.lbSocketDesignation.Location = New System.Drawing.Point(428, 53)
        Me.lbSocketDesignation.Mark = False
        Me.lbSocketDesignation.Name = "lbSocketDesignation"
        Me.lbSocketDesignation.ReducedEditable = False
        Me.lbSocketDesignation.ShowHelp = False
        Me.lbSocketDesignation.Size = New System.Drawing.Size(93, 16)
        Me.lbSocketDesignation.TabIndex = 16
        Me.lbSocketDesignation.Text = "Sockel"
        Me.lbSocketDesignation.TextOnlyEditable = False
        '
        'coCurrentClockSpeed
        '
        Me.coCurrentClockSpeed.AutoCompleteInList = False
        Me.coCurrentClockSpeed.Code = Nothing
        Me.coCurrentClockSpeed.DropDownListAlternativeDrawMode = False
        Me.coCurrentClockSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coCurrentClockSpeed.Editable = False
        Me.coCurrentClockSpeed.FitToGrid = False
        Me.coCurrentClockSpeed.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coCurrentClockSpeed.FixLanguage = False
        Me.coCurrentClockSpeed.HelpKeyword = Nothing
        Me.coCurrentClockSpeed.HelpNamespace = Nothing
        Me.coCurrentClockSpeed.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coCurrentClockSpeed.HelpString = Nothing
        Me.coCurrentClockSpeed.LanguageBox = False
        Me.coCurrentClockSpeed.Location = New System.Drawing.Point(557, 109)
        Me.coCurrentClockSpeed.Mark = False
        Me.coCurrentClockSpeed.Name = "coCurrentClockSpeed"
        Me.coCurrentClockSpeed.OldName = ""
        Me.coCurrentClockSpeed.PrimaryKey = False
        Me.coCurrentClockSpeed.PrimaryKeyIndex = 0
        Me.coCurrentClockSpeed.PrimayKeyList = False
        Me.coCurrentClockSpeed.PrimayKeyListEmptyEntry = False
        Me.coCurrentClockSpeed.ReadOnly = False
        Me.coCurrentClockSpeed.ReducedEditable = False
        Me.coCurrentClockSpeed.ShowHelp = False
        Me.coCurrentClockSpeed.Size = New System.Drawing.Size(277, 21)
        Me.coCurrentClockSpeed.SqlStatement = Nothing
        Me.coCurrentClockSpeed.TabIndex = 21
        Me.coCurrentClockSpeed.TextOnlyEditable = False
        Me.coCurrentClockSpeed.ToolTipText = ""
        '
        'lbCurrentClockSpeed
        '
        Me.lbCurrentClockSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCurrentClockSpeed.Editable = False
        Me.lbCurrentClockSpeed.FitToGrid = False
        Me.lbCurrentClockSpeed.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCurrentClockSpeed.FixLanguage = False
        Me.lbCurrentClockSpeed.Glass = False
        Me.lbCurrentClockSpeed.Heading = False
        Me.lbCurrentClockSpeed.HelpKeyword = Nothing
        Me.lbCurrentClockSpeed.HelpNamespace = Nothing
        Me.lbCurrentClockSpeed.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCurrentClockSpeed.HelpString = Nothing
        Me.lbCurrentClockSpeed.Location = New System.Drawing.Point(428, 111)
        Me.lbCurrentClockSpeed.Mark = False
        Me.lbCurrentClockSpeed.Name = "lbCurrentClockSpeed"
        Me.lbCurrentClockSpeed.ReducedEditable = False
        Me.lbCurrentClockSpeed.ShowHelp = False
        Me.lbCurrentClockSpeed.Size = New System.Drawing.Size(123, 19)
        Me.lbCurrentClockSpeed.TabIndex = 20
        Me.lbCurrentClockSpeed.Text = "Aktuelle Taktfrequenzen"
        Me.lbCurrentClockSpeed.TextOnlyEditable = False
        '
        'coMaxClockSpeed
        '
        Me.coMaxClockSpeed.AutoCompleteInList = False
        Me.coMaxClockSpeed.Code = Nothing
        Me.coMaxClockSpeed.DropDownListAlternativeDrawMode = False
        Me.coMaxClockSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coMaxClockSpeed.Editable = False
        Me.coMaxClockSpeed.FitToGrid = False
        Me.coMaxClockSpeed.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coMaxClockSpeed.FixLanguage = False
        Me.coMaxClockSpeed.HelpKeyword = Nothing
        Me.coMaxClockSpeed.HelpNamespace = Nothing
        Me.coMaxClockSpeed.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coMaxClockSpeed.HelpString = Nothing
        Me.coMaxClockSpeed.LanguageBox = False
        Me.coMaxClockSpeed.Location = New System.Drawing.Point(133, 109)
        Me.coMaxClockSpeed.Mark = False
        Me.coMaxClockSpeed.Name = "coMaxClockSpeed"
        Me.coMaxClockSpeed.OldName = ""
        Me.coMaxClockSpeed.PrimaryKey = False
        Me.coMaxClockSpeed.PrimaryKeyIndex = 0
        Me.coMaxClockSpeed.PrimayKeyList = False
        Me.coMaxClockSpeed.PrimayKeyListEmptyEntry = False
        Me.coMaxClockSpeed.ReadOnly = False
        Me.coMaxClockSpeed.ReducedEditable = False
        Me.coMaxClockSpeed.ShowHelp = False
        Me.coMaxClockSpeed.Size = New System.Drawing.Size(277, 21)
        Me.coMaxClockSpeed.SqlStatement = Nothing
        Me.coMaxClockSpeed.TabIndex = 13
        Me.coMaxClockSpeed.TextOnlyEditable = False
        Me.coMaxClockSpeed.ToolTipText = ""
        '
        'lbMaxClockSpeed
        '
        Me.lbMaxClockSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMaxClockSpeed.Editable = False
        Me.lbMaxClockSpeed.FitToGrid = False
        Me.lbMaxClockSpeed.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMaxClockSpeed.FixLanguage = False
        Me.lbMaxClockSpeed.Glass = False
        Me.lbMaxClockSpeed.Heading = False
        Me.lbMaxClockSpeed.HelpKeyword = Nothing
        Me.lbMaxClockSpeed.HelpNamespace = Nothing
        Me.lbMaxClockSpeed.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMaxClockSpeed.HelpString = Nothing
        Me.lbMaxClockSpeed.Location = New System.Drawing.Point(6, 111)
        Me.lbMaxClockSpeed.Mark = False
        Me.lbMaxClockSpeed.Name = "lbMaxClockSpeed"
        Me.lbMaxClockSpeed.ReducedEditable = False
        Me.lbMaxClockSpeed.ShowHelp = False
        Me.lbMaxClockSpeed.Size = New System.Drawing.Size(121, 16)
        Me.lbMaxClockSpeed.TabIndex = 12
        Me.lbMaxClockSpeed.Text = "Taktfrequenzen"
        Me.lbMaxClockSpeed.TextOnlyEditable = False
        '
        'coProcessorId
        '
        Me.coProcessorId.AutoCompleteInList = False
        Me.coProcessorId.Code = Nothing
        Me.coProcessorId.DropDownListAlternativeDrawMode = False
        Me.coProcessorId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coProcessorId.Editable = False
        Me.coProcessorId.FitToGrid = False
        Me.coProcessorId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coProcessorId.FixLanguage = False
        Me.coProcessorId.HelpKeyword = Nothing
        Me.coProcessorId.HelpNamespace = Nothing
        Me.coProcessorId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coProcessorId.HelpString = Nothing
        Me.coProcessorId.LanguageBox = False
        Me.coProcessorId.Location = New System.Drawing.Point(557, 80)
        Me.coProcessorId.Mark = False
        Me.coProcessorId.Name = "coProcessorId"
        Me.coProcessorId.OldName = ""
        Me.coProcessorId.PrimaryKey = False
        Me.coProcessorId.PrimaryKeyIndex = 0
        Me.coProcessorId.PrimayKeyList = False
        Me.coProcessorId.PrimayKeyListEmptyEntry = False
        Me.coProcessorId.ReadOnly = False
        Me.coProcessorId.ReducedEditable = False
        Me.coProcessorId.ShowHelp = False
        Me.coProcessorId.Size = New System.Drawing.Size(277, 21)
        Me.coProcessorId.SqlStatement = Nothing
        Me.coProcessorId.TabIndex = 19
        Me.coProcessorId.TextOnlyEditable = False
        Me.coProcessorId.ToolTipText = ""
        '
        'lbProcessorId
        '
        Me.lbProcessorId.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbProcessorId.Editable = False
        Me.lbProcessorId.FitToGrid = False
        Me.lbProcessorId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProcessorId.FixLanguage = False
        Me.lbProcessorId.Glass = False
        Me.lbProcessorId.Heading = False
        Me.lbProcessorId.HelpKeyword = Nothing
        Me.lbProcessorId.HelpNamespace = Nothing
        Me.lbProcessorId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProcessorId.HelpString = Nothing
        Me.lbProcessorId.Location = New System.Drawing.Point(428, 82)
        Me.lbProcessorId.Mark = False
        Me.lbProcessorId.Name = "lbProcessorId"
        Me.lbProcessorId.ReducedEditable = False
        Me.lbProcessorId.ShowHelp = False
        Me.lbProcessorId.Size = New System.Drawing.Size(93, 16)
        Me.lbProcessorId.TabIndex = 18
        Me.lbProcessorId.Text = "Seriennummern"
        Me.lbProcessorId.TextOnlyEditable = False
        '
        'coProcessorManufacturer
        '
        Me.coProcessorManufacturer.AutoCompleteInList = False
        Me.coProcessorManufacturer.Code = Nothing
        Me.coProcessorManufacturer.DropDownListAlternativeDrawMode = False
        Me.coProcessorManufacturer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coProcessorManufacturer.Editable = False
        Me.coProcessorManufacturer.FitToGrid = False
        Me.coProcessorManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coProcessorManufacturer.FixLanguage = False
        Me.coProcessorManufacturer.HelpKeyword = Nothing
        Me.coProcessorManufacturer.HelpNamespace = Nothing
        Me.coProcessorManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coProcessorManufacturer.HelpString = Nothing
        Me.coProcessorManufacturer.LanguageBox = False
        Me.coProcessorManufacturer.Location = New System.Drawing.Point(133, 80)
        Me.coProcessorManufacturer.Mark = False
        Me.coProcessorManufacturer.Name = "coProcessorManufacturer"
        Me.coProcessorManufacturer.OldName = ""
        Me.coProcessorManufacturer.PrimaryKey = False
        Me.coProcessorManufacturer.PrimaryKeyIndex = 0
        Me.coProcessorManufacturer.PrimayKeyList = False
        Me.coProcessorManufacturer.PrimayKeyListEmptyEntry = False
        Me.coProcessorManufacturer.ReadOnly = False
        Me.coProcessorManufacturer.ReducedEditable = False
        Me.coProcessorManufacturer.ShowHelp = False
        Me.coProcessorManufacturer.Size = New System.Drawing.Size(277, 21)
        Me.coProcessorManufacturer.SqlStatement = Nothing
        Me.coProcessorManufacturer.TabIndex = 11
        Me.coProcessorManufacturer.TextOnlyEditable = False
        Me.coProcessorManufacturer.ToolTipText = ""
        '
        'lbProcessorManufacturer
        '
        Me.lbProcessorManufacturer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbProcessorManufacturer.Editable = False
        Me.lbProcessorManufacturer.FitToGrid = False
        Me.lbProcessorManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProcessorManufacturer.FixLanguage = False
        Me.lbProcessorManufacturer.Glass = False
        Me.lbProcessorManufacturer.Heading = False
        Me.lbProcessorManufacturer.HelpKeyword = Nothing
        Me.lbProcessorManufacturer.HelpNamespace = Nothing
        Me.lbProcessorManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProcessorManufacturer.HelpString = Nothing
        Me.lbProcessorManufacturer.Location = New System.Drawing.Point(6, 82)
        Me.lbProcessorManufacturer.Mark = False
        Me.lbProcessorManufacturer.Name = "lbProcessorManufacturer"
        Me.lbProcessorManufacturer.ReducedEditable = False
        Me.lbProcessorManufacturer.ShowHelp = False
        Me.lbProcessorManufacturer.Size = New System.Drawing.Size(93, 16)
        Me.lbProcessorManufacturer.TabIndex = 10
        Me.lbProcessorManufacturer.Text = "Hersteller"
        Me.lbProcessorManufacturer.TextOnlyEditable = False
        '
        'coProcessorDescription
        '
        Me.coProcessorDescription.AutoCompleteInList = False
        Me.coProcessorDescription.Code = Nothing
        Me.coProcessorDescription.DropDownListAlternativeDrawMode = False
        Me.coProcessorDescription.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coProcessorDescription.Editable = False
        Me.coProcessorDescription.FitToGrid = False
        Me.coProcessorDescription.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coProcessorDescription.FixLanguage = False
        Me.coProcessorDescription.HelpKeyword = Nothing
        Me.coProcessorDescription.HelpNamespace = Nothing
        Me.coProcessorDescription.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coProcessorDescription.HelpString = Nothing
        Me.coProcessorDescription.LanguageBox = False
        Me.coProcessorDescription.Location = New System.Drawing.Point(133, 51)
        Me.coProcessorDescription.Mark = False
        Me.coProcessorDescription.Name = "coProcessorDescription"
        Me.coProcessorDescription.OldName = ""
        Me.coProcessorDescription.PrimaryKey = False
        Me.coProcessorDescription.PrimaryKeyIndex = 0
        Me.coProcessorDescription.PrimayKeyList = False
        Me.coProcessorDescription.PrimayKeyListEmptyEntry = False
        Me.coProcessorDescription.ReadOnly = False
        Me.coProcessorDescription.ReducedEditable = False
        Me.coProcessorDescription.ShowHelp = False
        Me.coProcessorDescription.Size = New System.Drawing.Size(277, 21)
        Me.coProcessorDescription.SqlStatement = Nothing
        Me.coProcessorDescription.TabIndex = 9
        Me.coProcessorDescription.TextOnlyEditable = False
        Me.coProcessorDescription.ToolTipText = ""
        '
        'lbProcessorDescription
        '
        Me.lbProcessorDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbProcessorDescription.Editable = False
        Me.lbProcessorDescription.FitToGrid = False
        Me.lbProcessorDescription.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProcessorDescription.FixLanguage = False
        Me.lbProcessorDescription.Glass = False
        Me.lbProcessorDescription.Heading = False
        Me.lbProcessorDescription.HelpKeyword = Nothing
        Me.lbProcessorDescription.HelpNamespace = Nothing
        Me.lbProcessorDescription.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProcessorDescription.HelpString = Nothing
        Me.lbProcessorDescription.Location = New System.Drawing.Point(7, 53)
        Me.lbProcessorDescription.Mark = False
        Me.lbProcessorDescription.Name = "lbProcessorDescription"
        Me.lbProcessorDescription.ReducedEditable = False
        Me.lbProcessorDescription.ShowHelp = False
        Me.lbProcessorDescription.Size = New System.Drawing.Size(93, 16)
        Me.lbProcessorDescription.TabIndex = 8
        Me.lbProcessorDescription.Text = "Modelle"
        Me.lbProcessorDescription.TextOnlyEditable = False
        '
        'coProcessorName
        '
        Me.coProcessorName.AutoCompleteInList = False
        Me.coProcessorName.Code = Nothing
        Me.coProcessorName.DropDownListAlternativeDrawMode = False
        Me.coProcessorName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coProcessorName.Editable = False
        Me.coProcessorName.FitToGrid = False
        Me.coProcessorName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coProcessorName.FixLanguage = False
        Me.coProcessorName.HelpKeyword = Nothing
        Me.coProcessorName.HelpNamespace = Nothing
        Me.coProcessorName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coProcessorName.HelpString = Nothing
        Me.coProcessorName.LanguageBox = False
        Me.coProcessorName.Location = New System.Drawing.Point(557, 19)
        Me.coProcessorName.Mark = False
        Me.coProcessorName.Name = "coProcessorName"
        Me.coProcessorName.OldName = ""
        Me.coProcessorName.PrimaryKey = False
        Me.coProcessorName.PrimaryKeyIndex = 0
        Me.coProcessorName.PrimayKeyList = False
        Me.coProcessorName.PrimayKeyListEmptyEntry = False
        Me.coProcessorName.ReadOnly = False
        Me.coProcessorName.ReducedEditable = False
        Me.coProcessorName.ShowHelp = False
        Me.coProcessorName.Size = New System.Drawing.Size(277, 21)
        Me.coProcessorName.SqlStatement = Nothing
        Me.coProcessorName.TabIndex = 15
        Me.coProcessorName.TextOnlyEditable = False
        Me.coProcessorName.ToolTipText = ""
        '
        'lbProcessorName
        '
        Me.lbProcessorName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbProcessorName.Editable = False
        Me.lbProcessorName.FitToGrid = False
        Me.lbProcessorName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProcessorName.FixLanguage = False
        Me.lbProcessorName.Glass = False
        Me.lbProcessorName.Heading = False
        Me.lbProcessorName.HelpKeyword = Nothing
        Me.lbProcessorName.HelpNamespace = Nothing
        Me.lbProcessorName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProcessorName.HelpString = Nothing
        Me.lbProcessorName.Location = New System.Drawing.Point(428, 21)
        Me.lbProcessorName.Mark = False
        Me.lbProcessorName.Name = "lbProcessorName"
        Me.lbProcessorName.ReducedEditable = False
        Me.lbProcessorName.ShowHelp = False
        Me.lbProcessorName.Size = New System.Drawing.Size(93, 16)
        Me.lbProcessorName.TabIndex = 14
        Me.lbProcessorName.Text = "Prozessoren"
        Me.lbProcessorName.TextOnlyEditable = False
        '
        'tpGraphic
        '
        Me.tpGraphic.Controls.Add(Me.frMonitor)
        Me.tpGraphic.Controls.Add(Me.frGpu)
        Me.tpGraphic.Location = New System.Drawing.Point(4, 22)
        Me.tpGraphic.Name = "tpGraphic"
        Me.tpGraphic.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGraphic.Size = New System.Drawing.Size(849, 447)
        Me.tpGraphic.TabIndex = 3
        Me.tpGraphic.Text = "Grafik"
        Me.tpGraphic.UseVisualStyleBackColor = True
        '
        'frMonitor
        '
        Me.frMonitor.Controls.Add(Me.lbZoom)
        Me.frMonitor.Controls.Add(Me.dfZoom)
        Me.frMonitor.Controls.Add(Me.dfMode)
        Me.frMonitor.Controls.Add(Me.lbMode)
        Me.frMonitor.Controls.Add(Me.lbDesktop)
        Me.frMonitor.Controls.Add(Me.coDesktop)
        Me.frMonitor.Controls.Add(Me.lbFontCount)
        Me.frMonitor.Controls.Add(Me.dfFontCount)
        Me.frMonitor.Controls.Add(Me.lbFonts)
        Me.frMonitor.Controls.Add(Me.coFonts)
        Me.frMonitor.Controls.Add(Me.cbGlass)
        Me.frMonitor.Controls.Add(Me.lbGlass)
        Me.frMonitor.Controls.Add(Me.dfPixelPerYLogicalInch)
        Me.frMonitor.Controls.Add(Me.lbPixelPerYLogicalInch)
        Me.frMonitor.Controls.Add(Me.dfPixelPerXLogicalInch)
        Me.frMonitor.Controls.Add(Me.lbPixelPerXLogicalInch)
        Me.frMonitor.Controls.Add(Me.dfMonitorManufacturer)
        Me.frMonitor.Controls.Add(Me.lbMonitorManufacturer)
        Me.frMonitor.Controls.Add(Me.dfMonitorType)
        Me.frMonitor.Controls.Add(Me.lbMonitorType)
        Me.frMonitor.Controls.Add(Me.dfMonitorDescription)
        Me.frMonitor.Controls.Add(Me.lbMonitorDescription)
        Me.frMonitor.Controls.Add(Me.dfDisplayFormat)
        Me.frMonitor.Controls.Add(Me.lbDisplayFormat)
        Me.frMonitor.Controls.Add(Me.lbVideoMode)
        Me.frMonitor.Controls.Add(Me.dfVideoMode)
        Me.frMonitor.Controls.Add(Me.cbWidthscreen)
        Me.frMonitor.Controls.Add(Me.lbWidthscreen)
        Me.frMonitor.Controls.Add(Me.cbEffects)
        Me.frMonitor.Controls.Add(Me.lbEffects)
        Me.frMonitor.Controls.Add(Me.cbFont)
        Me.frMonitor.Controls.Add(Me.lbFont)
        Me.frMonitor.Controls.Add(Me.cbHighContrast)
        Me.frMonitor.Controls.Add(Me.lbHighContrast)
        Me.frMonitor.Controls.Add(Me.dfVirtual)
        Me.frMonitor.Controls.Add(Me.lbVirtual)
        Me.frMonitor.Controls.Add(Me.dfMonitorCount)
        Me.frMonitor.Controls.Add(Me.lbMonitorCount)
        Me.frMonitor.Cursor = System.Windows.Forms.Cursors.Default
        Me.frMonitor.Editable = False
        Me.frMonitor.FitToGrid = False
        Me.frMonitor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frMonitor.FixLanguage = False
        Me.frMonitor.Glass = False
        Me.frMonitor.Location = New System.Drawing.Point(5, 230)
        Me.frMonitor.Mark = False
        Me.frMonitor.Name = "frMonitor"
        Me.frMonitor.ReducedEditable = False
        Me.frMonitor.Root = False
        Me.frMonitor.Size = New System.Drawing.Size(840, 211)
        Me.frMonitor.TabIndex = 1
        Me.frMonitor.TabStop = False
        Me.frMonitor.Text = "Monitor und Grafikeinstellungen"
        Me.frMonitor.TextOnlyEditable = False
        Me.frMonitor.TranslateDeleteQuestion = ""
        '
        'lbZoom
        '
        Me.lbZoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbZoom.Editable = False
        Me.lbZoom.FitToGrid = False
        Me.lbZoom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbZoom.FixLanguage = False
        Me.lbZoom.Glass = False
        Me.lbZoom.Heading = False
        Me.lbZoom.HelpKeyword = Nothing
        Me.lbZoom.HelpNamespace = Nothing
        Me.lbZoom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbZoom.HelpString = Nothing
        Me.lbZoom.Location = New System.Drawing.Point(669, 186)
        Me.lbZoom.Mark = False
        Me.lbZoom.Name = "lbZoom"
        Me.lbZoom.ReducedEditable = False
        Me.lbZoom.ShowHelp = False
        Me.lbZoom.Size = New System.Drawing.Size(84, 16)
        Me.lbZoom.TabIndex = 36
        Me.lbZoom.Text = "Bildschirmzoom"
        Me.lbZoom.TextOnlyEditable = False
        '
        'dfZoom
        '
        Me.dfZoom.AutoTime = False
        Me.dfZoom.BackColor = System.Drawing.SystemColors.Control
        Me.dfZoom.Code = Nothing
        Me.dfZoom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfZoom.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfZoom.Editable = False
        Me.dfZoom.ErrorProvider = True
        Me.dfZoom.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfZoom.FitToGrid = False
        Me.dfZoom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfZoom.FixLanguage = False
        Me.dfZoom.Format = ""
        Me.dfZoom.HelpKeyword = Nothing
        Me.dfZoom.HelpNamespace = Nothing
        Me.dfZoom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfZoom.HelpString = Nothing
        Me.dfZoom.Location = New System.Drawing.Point(763, 182)
        Me.dfZoom.Mark = False
        Me.dfZoom.Mask = ""
        Me.dfZoom.MaxValue = 0.0R
        Me.dfZoom.MinValue = 0.0R
        Me.dfZoom.Name = "dfZoom"
        Me.dfZoom.OldName = ""
        Me.dfZoom.PrimaryKey = False
        Me.dfZoom.PrimaryKeyIndex = 0
        Me.dfZoom.ReadOnly = True
        Me.dfZoom.ReadOnlyField = True
        Me.dfZoom.ReducedEditable = False
        Me.dfZoom.ShowHelp = False
        Me.dfZoom.Size = New System.Drawing.Size(71, 20)
        Me.dfZoom.SubMask = ""
        Me.dfZoom.TabIndex = 37
        Me.dfZoom.TabStop = False
        Me.dfZoom.TextOnlyEditable = False
        Me.dfZoom.ToolTipText = ""
        Me.dfZoom.Valence = 0
        Me.dfZoom.Value = ""
        '
        'dfMode
        '
        Me.dfMode.AutoTime = False
        Me.dfMode.BackColor = System.Drawing.SystemColors.Control
        Me.dfMode.Code = Nothing
        Me.dfMode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMode.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfMode.Editable = False
        Me.dfMode.ErrorProvider = True
        Me.dfMode.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfMode.FitToGrid = False
        Me.dfMode.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMode.FixLanguage = False
        Me.dfMode.Format = ""
        Me.dfMode.HelpKeyword = Nothing
        Me.dfMode.HelpNamespace = Nothing
        Me.dfMode.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMode.HelpString = Nothing
        Me.dfMode.Location = New System.Drawing.Point(557, 184)
        Me.dfMode.Mark = False
        Me.dfMode.Mask = ""
        Me.dfMode.MaxValue = 0.0R
        Me.dfMode.MinValue = 0.0R
        Me.dfMode.Name = "dfMode"
        Me.dfMode.OldName = ""
        Me.dfMode.PrimaryKey = False
        Me.dfMode.PrimaryKeyIndex = 0
        Me.dfMode.ReadOnly = True
        Me.dfMode.ReadOnlyField = True
        Me.dfMode.ReducedEditable = False
        Me.dfMode.ShowHelp = False
        Me.dfMode.Size = New System.Drawing.Size(106, 20)
        Me.dfMode.SubMask = ""
        Me.dfMode.TabIndex = 35
        Me.dfMode.TabStop = False
        Me.dfMode.TextOnlyEditable = False
        Me.dfMode.ToolTipText = ""
        Me.dfMode.Valence = 0
        Me.dfMode.Value = ""
        '
        'lbMode
        '
        Me.lbMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMode.Editable = False
        Me.lbMode.FitToGrid = False
        Me.lbMode.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMode.FixLanguage = False
        Me.lbMode.Glass = False
        Me.lbMode.Heading = False
        Me.lbMode.HelpKeyword = Nothing
        Me.lbMode.HelpNamespace = Nothing
        Me.lbMode.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMode.HelpString = Nothing
        Me.lbMode.Location = New System.Drawing.Point(428, 186)
        Me.lbMode.Mark = False
        Me.lbMode.Name = "lbMode"
        Me.lbMode.ReducedEditable = False
        Me.lbMode.ShowHelp = False
        Me.lbMode.Size = New System.Drawing.Size(121, 16)
        Me.lbMode.TabIndex = 34
        Me.lbMode.Text = "Betriebsmodus"
        Me.lbMode.TextOnlyEditable = False
        '
        'lbDesktop
        '
        Me.lbDesktop.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDesktop.Editable = False
        Me.lbDesktop.FitToGrid = False
        Me.lbDesktop.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDesktop.FixLanguage = False
        Me.lbDesktop.Glass = False
        Me.lbDesktop.Heading = False
        Me.lbDesktop.HelpKeyword = Nothing
        Me.lbDesktop.HelpNamespace = Nothing
        Me.lbDesktop.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDesktop.HelpString = Nothing
        Me.lbDesktop.Location = New System.Drawing.Point(6, 186)
        Me.lbDesktop.Mark = False
        Me.lbDesktop.Name = "lbDesktop"
        Me.lbDesktop.ReducedEditable = False
        Me.lbDesktop.ShowHelp = False
        Me.lbDesktop.Size = New System.Drawing.Size(121, 16)
        Me.lbDesktop.TabIndex = 16
        Me.lbDesktop.Text = "Monitor-Anordnung"
        Me.lbDesktop.TextOnlyEditable = False
        '
        'coDesktop
        '
        Me.coDesktop.AutoCompleteInList = False
        Me.coDesktop.Code = Nothing
        Me.coDesktop.DropDownListAlternativeDrawMode = False
        Me.coDesktop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDesktop.Editable = False
        Me.coDesktop.FitToGrid = False
        Me.coDesktop.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDesktop.FixLanguage = False
        Me.coDesktop.HelpKeyword = Nothing
        Me.coDesktop.HelpNamespace = Nothing
        Me.coDesktop.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDesktop.HelpString = Nothing
        Me.coDesktop.LanguageBox = False
        Me.coDesktop.Location = New System.Drawing.Point(133, 184)
        Me.coDesktop.Mark = False
        Me.coDesktop.Name = "coDesktop"
        Me.coDesktop.OldName = ""
        Me.coDesktop.PrimaryKey = False
        Me.coDesktop.PrimaryKeyIndex = 0
        Me.coDesktop.PrimayKeyList = False
        Me.coDesktop.PrimayKeyListEmptyEntry = False
        Me.coDesktop.ReadOnly = False
        Me.coDesktop.ReducedEditable = False
        Me.coDesktop.ShowHelp = False
        Me.coDesktop.Size = New System.Drawing.Size(277, 21)
        Me.coDesktop.SqlStatement = Nothing
        Me.coDesktop.TabIndex = 17
        Me.coDesktop.TextOnlyEditable = False
        Me.coDesktop.ToolTipText = ""
        '
        'lbFontCount
        '
        Me.lbFontCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFontCount.Editable = False
        Me.lbFontCount.FitToGrid = False
        Me.lbFontCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFontCount.FixLanguage = False
        Me.lbFontCount.Glass = False
        Me.lbFontCount.Heading = False
        Me.lbFontCount.HelpKeyword = Nothing
        Me.lbFontCount.HelpNamespace = Nothing
        Me.lbFontCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFontCount.HelpString = Nothing
        Me.lbFontCount.Location = New System.Drawing.Point(428, 161)
        Me.lbFontCount.Mark = False
        Me.lbFontCount.Name = "lbFontCount"
        Me.lbFontCount.ReducedEditable = False
        Me.lbFontCount.ShowHelp = False
        Me.lbFontCount.Size = New System.Drawing.Size(121, 16)
        Me.lbFontCount.TabIndex = 30
        Me.lbFontCount.Text = "Anzahl Schriften"
        Me.lbFontCount.TextOnlyEditable = False
        '
        'dfFontCount
        '
        Me.dfFontCount.AutoTime = False
        Me.dfFontCount.BackColor = System.Drawing.SystemColors.Control
        Me.dfFontCount.Code = Nothing
        Me.dfFontCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfFontCount.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfFontCount.Editable = False
        Me.dfFontCount.ErrorProvider = True
        Me.dfFontCount.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfFontCount.FitToGrid = False
        Me.dfFontCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfFontCount.FixLanguage = False
        Me.dfFontCount.Format = ""
        Me.dfFontCount.HelpKeyword = Nothing
        Me.dfFontCount.HelpNamespace = Nothing
        Me.dfFontCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfFontCount.HelpString = Nothing
        Me.dfFontCount.Location = New System.Drawing.Point(557, 157)
        Me.dfFontCount.Mark = False
        Me.dfFontCount.Mask = ""
        Me.dfFontCount.MaxValue = 0.0R
        Me.dfFontCount.MinValue = 0.0R
        Me.dfFontCount.Name = "dfFontCount"
        Me.dfFontCount.OldName = ""
        Me.dfFontCount.PrimaryKey = False
        Me.dfFontCount.PrimaryKeyIndex = 0
        Me.dfFontCount.ReadOnly = True
        Me.dfFontCount.ReadOnlyField = True
        Me.dfFontCount.ReducedEditable = False
        Me.dfFontCount.ShowHelp = False
        Me.dfFontCount.Size = New System.Drawing.Size(106, 20)
        Me.dfFontCount.SubMask = ""
        Me.dfFontCount.TabIndex = 31
        Me.dfFontCount.TabStop = False
        Me.dfFontCount.TextOnlyEditable = False
        Me.dfFontCount.ToolTipText = ""
        Me.dfFontCount.Valence = 0
        Me.dfFontCount.Value = ""
        '
        'lbFonts
        '
        Me.lbFonts.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFonts.Editable = False
        Me.lbFonts.FitToGrid = False
        Me.lbFonts.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFonts.FixLanguage = False
        Me.lbFonts.Glass = False
        Me.lbFonts.Heading = False
        Me.lbFonts.HelpKeyword = Nothing
        Me.lbFonts.HelpNamespace = Nothing
        Me.lbFonts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFonts.HelpString = Nothing
        Me.lbFonts.Location = New System.Drawing.Point(6, 161)
        Me.lbFonts.Mark = False
        Me.lbFonts.Name = "lbFonts"
        Me.lbFonts.ReducedEditable = False
        Me.lbFonts.ShowHelp = False
        Me.lbFonts.Size = New System.Drawing.Size(121, 16)
        Me.lbFonts.TabIndex = 14
        Me.lbFonts.Text = "Installierte Schriften"
        Me.lbFonts.TextOnlyEditable = False
        '
        'coFonts
        '
        Me.coFonts.AutoCompleteInList = False
        Me.coFonts.Code = Nothing
        Me.coFonts.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.coFonts.DropDownListAlternativeDrawMode = False
        Me.coFonts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coFonts.Editable = False
        Me.coFonts.FitToGrid = False
        Me.coFonts.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coFonts.FixLanguage = False
        Me.coFonts.HelpKeyword = Nothing
        Me.coFonts.HelpNamespace = Nothing
        Me.coFonts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coFonts.HelpString = Nothing
        Me.coFonts.LanguageBox = False
        Me.coFonts.Location = New System.Drawing.Point(133, 157)
        Me.coFonts.Mark = False
        Me.coFonts.Name = "coFonts"
        Me.coFonts.OldName = ""
        Me.coFonts.PrimaryKey = False
        Me.coFonts.PrimaryKeyIndex = 0
        Me.coFonts.PrimayKeyList = False
        Me.coFonts.PrimayKeyListEmptyEntry = False
        Me.coFonts.ReadOnly = False
        Me.coFonts.ReducedEditable = False
        Me.coFonts.ShowHelp = False
        Me.coFonts.Size = New System.Drawing.Size(277, 21)
        Me.coFonts.SqlStatement = Nothing
        Me.coFonts.TabIndex = 15
        Me.coFonts.TextOnlyEditable = False
        Me.coFonts.ToolTipText = ""
        '
        'cbGlass
        '
        Me.cbGlass.AutoCheck = False
        Me.cbGlass.AutoSize = True
        Me.cbGlass.Code = Nothing
        Me.cbGlass.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbGlass.Editable = False
        Me.cbGlass.FitToGrid = False
        Me.cbGlass.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbGlass.FixLanguage = False
        Me.cbGlass.Glass = False
        Me.cbGlass.HelpKeyword = Nothing
        Me.cbGlass.HelpNamespace = Nothing
        Me.cbGlass.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbGlass.HelpString = Nothing
        Me.cbGlass.Location = New System.Drawing.Point(133, 137)
        Me.cbGlass.Mark = False
        Me.cbGlass.Name = "cbGlass"
        Me.cbGlass.OldName = ""
        Me.cbGlass.ReducedEditable = False
        Me.cbGlass.ShowHelp = False
        Me.cbGlass.Size = New System.Drawing.Size(15, 14)
        Me.cbGlass.TabIndex = 11
        Me.cbGlass.TextOnlyEditable = False
        Me.cbGlass.ToolTipText = ""
        Me.cbGlass.UseVisualStyleBackColor = True
        '
        'lbGlass
        '
        Me.lbGlass.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbGlass.Editable = False
        Me.lbGlass.FitToGrid = False
        Me.lbGlass.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbGlass.FixLanguage = False
        Me.lbGlass.Glass = False
        Me.lbGlass.Heading = False
        Me.lbGlass.HelpKeyword = Nothing
        Me.lbGlass.HelpNamespace = Nothing
        Me.lbGlass.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbGlass.HelpString = Nothing
        Me.lbGlass.Location = New System.Drawing.Point(6, 137)
        Me.lbGlass.Mark = False
        Me.lbGlass.Name = "lbGlass"
        Me.lbGlass.ReducedEditable = False
        Me.lbGlass.ShowHelp = False
        Me.lbGlass.Size = New System.Drawing.Size(121, 16)
        Me.lbGlass.TabIndex = 10
        Me.lbGlass.Text = "Glas-Effekt"
        Me.lbGlass.TextOnlyEditable = False
        '
        'dfPixelPerYLogicalInch
        '
        Me.dfPixelPerYLogicalInch.AutoTime = False
        Me.dfPixelPerYLogicalInch.BackColor = System.Drawing.SystemColors.Control
        Me.dfPixelPerYLogicalInch.Code = Nothing
        Me.dfPixelPerYLogicalInch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPixelPerYLogicalInch.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPixelPerYLogicalInch.Editable = False
        Me.dfPixelPerYLogicalInch.ErrorProvider = True
        Me.dfPixelPerYLogicalInch.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPixelPerYLogicalInch.FitToGrid = False
        Me.dfPixelPerYLogicalInch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPixelPerYLogicalInch.FixLanguage = False
        Me.dfPixelPerYLogicalInch.Format = ""
        Me.dfPixelPerYLogicalInch.HelpKeyword = Nothing
        Me.dfPixelPerYLogicalInch.HelpNamespace = Nothing
        Me.dfPixelPerYLogicalInch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPixelPerYLogicalInch.HelpString = Nothing
        Me.dfPixelPerYLogicalInch.Location = New System.Drawing.Point(339, 80)
        Me.dfPixelPerYLogicalInch.Mark = False
        Me.dfPixelPerYLogicalInch.Mask = ""
        Me.dfPixelPerYLogicalInch.MaxValue = 0.0R
        Me.dfPixelPerYLogicalInch.MinValue = 0.0R
        Me.dfPixelPerYLogicalInch.Name = "dfPixelPerYLogicalInch"
        Me.dfPixelPerYLogicalInch.OldName = ""
        Me.dfPixelPerYLogicalInch.PrimaryKey = False
        Me.dfPixelPerYLogicalInch.PrimaryKeyIndex = 0
        Me.dfPixelPerYLogicalInch.ReadOnly = True
        Me.dfPixelPerYLogicalInch.ReadOnlyField = True
        Me.dfPixelPerYLogicalInch.ReducedEditable = False
        Me.dfPixelPerYLogicalInch.ShowHelp = False
        Me.dfPixelPerYLogicalInch.Size = New System.Drawing.Size(71, 20)
        Me.dfPixelPerYLogicalInch.SubMask = ""
        Me.dfPixelPerYLogicalInch.TabIndex = 7
        Me.dfPixelPerYLogicalInch.TabStop = False
        Me.dfPixelPerYLogicalInch.TextOnlyEditable = False
        Me.dfPixelPerYLogicalInch.ToolTipText = "Logische Pixel pro Inch"
        Me.dfPixelPerYLogicalInch.Valence = 0
        Me.dfPixelPerYLogicalInch.Value = ""
        '
        'lbPixelPerYLogicalInch
        '
        Me.lbPixelPerYLogicalInch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPixelPerYLogicalInch.Editable = False
        Me.lbPixelPerYLogicalInch.FitToGrid = False
        Me.lbPixelPerYLogicalInch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPixelPerYLogicalInch.FixLanguage = False
        Me.lbPixelPerYLogicalInch.Glass = False
        Me.lbPixelPerYLogicalInch.Heading = False
        Me.lbPixelPerYLogicalInch.HelpKeyword = Nothing
        Me.lbPixelPerYLogicalInch.HelpNamespace = Nothing
        Me.lbPixelPerYLogicalInch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPixelPerYLogicalInch.HelpString = Nothing
        Me.lbPixelPerYLogicalInch.Location = New System.Drawing.Point(212, 83)
        Me.lbPixelPerYLogicalInch.Mark = False
        Me.lbPixelPerYLogicalInch.Name = "lbPixelPerYLogicalInch"
        Me.lbPixelPerYLogicalInch.ReducedEditable = False
        Me.lbPixelPerYLogicalInch.ShowHelp = False
        Me.lbPixelPerYLogicalInch.Size = New System.Drawing.Size(121, 16)
        Me.lbPixelPerYLogicalInch.TabIndex = 6
        Me.lbPixelPerYLogicalInch.Text = "Pixel pro Inch Höhe"
        Me.lbPixelPerYLogicalInch.TextOnlyEditable = False
        '
        'dfPixelPerXLogicalInch
        '
        Me.dfPixelPerXLogicalInch.AutoTime = False
        Me.dfPixelPerXLogicalInch.BackColor = System.Drawing.SystemColors.Control
        Me.dfPixelPerXLogicalInch.Code = Nothing
        Me.dfPixelPerXLogicalInch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPixelPerXLogicalInch.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPixelPerXLogicalInch.Editable = False
        Me.dfPixelPerXLogicalInch.ErrorProvider = True
        Me.dfPixelPerXLogicalInch.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPixelPerXLogicalInch.FitToGrid = False
        Me.dfPixelPerXLogicalInch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPixelPerXLogicalInch.FixLanguage = False
        Me.dfPixelPerXLogicalInch.Format = ""
        Me.dfPixelPerXLogicalInch.HelpKeyword = Nothing
        Me.dfPixelPerXLogicalInch.HelpNamespace = Nothing
        Me.dfPixelPerXLogicalInch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPixelPerXLogicalInch.HelpString = Nothing
        Me.dfPixelPerXLogicalInch.Location = New System.Drawing.Point(133, 80)
        Me.dfPixelPerXLogicalInch.Mark = False
        Me.dfPixelPerXLogicalInch.Mask = ""
        Me.dfPixelPerXLogicalInch.MaxValue = 0.0R
        Me.dfPixelPerXLogicalInch.MinValue = 0.0R
        Me.dfPixelPerXLogicalInch.Name = "dfPixelPerXLogicalInch"
        Me.dfPixelPerXLogicalInch.OldName = ""
        Me.dfPixelPerXLogicalInch.PrimaryKey = False
        Me.dfPixelPerXLogicalInch.PrimaryKeyIndex = 0
        Me.dfPixelPerXLogicalInch.ReadOnly = True
        Me.dfPixelPerXLogicalInch.ReadOnlyField = True
        Me.dfPixelPerXLogicalInch.ReducedEditable = False
        Me.dfPixelPerXLogicalInch.ShowHelp = False
        Me.dfPixelPerXLogicalInch.Size = New System.Drawing.Size(71, 20)
        Me.dfPixelPerXLogicalInch.SubMask = ""
        Me.dfPixelPerXLogicalInch.TabIndex = 5
        Me.dfPixelPerXLogicalInch.TabStop = False
        Me.dfPixelPerXLogicalInch.TextOnlyEditable = False
        Me.dfPixelPerXLogicalInch.ToolTipText = "Logische Pixel pro Inch"
        Me.dfPixelPerXLogicalInch.Valence = 0
        Me.dfPixelPerXLogicalInch.Value = ""
        '
        'lbPixelPerXLogicalInch
        '
        Me.lbPixelPerXLogicalInch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPixelPerXLogicalInch.Editable = False
        Me.lbPixelPerXLogicalInch.FitToGrid = False
        Me.lbPixelPerXLogicalInch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPixelPerXLogicalInch.FixLanguage = False
        Me.lbPixelPerXLogicalInch.Glass = False
        Me.lbPixelPerXLogicalInch.Heading = False
        Me.lbPixelPerXLogicalInch.HelpKeyword = Nothing
        Me.lbPixelPerXLogicalInch.HelpNamespace = Nothing
        Me.lbPixelPerXLogicalInch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPixelPerXLogicalInch.HelpString = Nothing
        Me.lbPixelPerXLogicalInch.Location = New System.Drawing.Point(6, 83)
        Me.lbPixelPerXLogicalInch.Mark = False
        Me.lbPixelPerXLogicalInch.Name = "lbPixelPerXLogicalInch"
        Me.lbPixelPerXLogicalInch.ReducedEditable = False
        Me.lbPixelPerXLogicalInch.ShowHelp = False
        Me.lbPixelPerXLogicalInch.Size = New System.Drawing.Size(121, 16)
        Me.lbPixelPerXLogicalInch.TabIndex = 4
        Me.lbPixelPerXLogicalInch.Text = "Pixel pro Inch Breite"
        Me.lbPixelPerXLogicalInch.TextOnlyEditable = False
        '
        'dfMonitorManufacturer
        '
        Me.dfMonitorManufacturer.AutoTime = False
        Me.dfMonitorManufacturer.BackColor = System.Drawing.SystemColors.Control
        Me.dfMonitorManufacturer.Code = Nothing
        Me.dfMonitorManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMonitorManufacturer.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfMonitorManufacturer.Editable = False
        Me.dfMonitorManufacturer.ErrorProvider = True
        Me.dfMonitorManufacturer.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfMonitorManufacturer.FitToGrid = False
        Me.dfMonitorManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMonitorManufacturer.FixLanguage = False
        Me.dfMonitorManufacturer.Format = ""
        Me.dfMonitorManufacturer.HelpKeyword = Nothing
        Me.dfMonitorManufacturer.HelpNamespace = Nothing
        Me.dfMonitorManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMonitorManufacturer.HelpString = Nothing
    End Sub

End Class
