Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Me.rbPrinterSettingsLandscape2.UseVisualStyleBackColor = True
        Me.rbPrinterSettingsLandscape2.Valence = 0
        '
        'dfPrinterSettingsResolution
        '
        Me.dfPrinterSettingsResolution.AutoTime = False
        Me.dfPrinterSettingsResolution.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsResolution.Code = Nothing
        Me.dfPrinterSettingsResolution.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsResolution.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterSettingsResolution.Editable = False
        Me.dfPrinterSettingsResolution.ErrorProvider = True
        Me.dfPrinterSettingsResolution.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterSettingsResolution.FitToGrid = False
        Me.dfPrinterSettingsResolution.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsResolution.FixLanguage = False
        Me.dfPrinterSettingsResolution.Format = ""
        Me.dfPrinterSettingsResolution.HelpKeyword = Nothing
        Me.dfPrinterSettingsResolution.HelpNamespace = Nothing
        Me.dfPrinterSettingsResolution.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsResolution.HelpString = Nothing
        Me.dfPrinterSettingsResolution.Location = New System.Drawing.Point(554, 22)
        Me.dfPrinterSettingsResolution.Mark = False
        Me.dfPrinterSettingsResolution.Mask = ""
        Me.dfPrinterSettingsResolution.MaxValue = 0.0R
        Me.dfPrinterSettingsResolution.MinValue = 0.0R
        Me.dfPrinterSettingsResolution.Name = "dfPrinterSettingsResolution"
        Me.dfPrinterSettingsResolution.OldName = ""
        Me.dfPrinterSettingsResolution.PrimaryKey = False
        Me.dfPrinterSettingsResolution.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsResolution.ReadOnly = True
        Me.dfPrinterSettingsResolution.ReadOnlyField = True
        Me.dfPrinterSettingsResolution.ReducedEditable = False
        Me.dfPrinterSettingsResolution.ShowHelp = False
        Me.dfPrinterSettingsResolution.Size = New System.Drawing.Size(180, 20)
        Me.dfPrinterSettingsResolution.SubMask = ""
        Me.dfPrinterSettingsResolution.TabIndex = 5
        Me.dfPrinterSettingsResolution.TabStop = False
        Me.dfPrinterSettingsResolution.TextOnlyEditable = False
        Me.dfPrinterSettingsResolution.ToolTipText = ""
        Me.dfPrinterSettingsResolution.Valence = 0
        Me.dfPrinterSettingsResolution.Value = ""
        '
        'lbPrinterSettingsResolution
        '
        Me.lbPrinterSettingsResolution.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterSettingsResolution.Editable = False
        Me.lbPrinterSettingsResolution.FitToGrid = False
        Me.lbPrinterSettingsResolution.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsResolution.FixLanguage = False
        Me.lbPrinterSettingsResolution.Glass = False
        Me.lbPrinterSettingsResolution.Heading = False
        Me.lbPrinterSettingsResolution.HelpKeyword = Nothing
        Me.lbPrinterSettingsResolution.HelpNamespace = Nothing
        Me.lbPrinterSettingsResolution.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsResolution.HelpString = Nothing
        Me.lbPrinterSettingsResolution.Location = New System.Drawing.Point(427, 24)
        Me.lbPrinterSettingsResolution.Mark = False
        Me.lbPrinterSettingsResolution.Name = "lbPrinterSettingsResolution"
        Me.lbPrinterSettingsResolution.ReducedEditable = False
        Me.lbPrinterSettingsResolution.ShowHelp = False
        Me.lbPrinterSettingsResolution.Size = New System.Drawing.Size(93, 16)
        Me.lbPrinterSettingsResolution.TabIndex = 4
        Me.lbPrinterSettingsResolution.Text = "Auflösungen"
        Me.lbPrinterSettingsResolution.TextOnlyEditable = False
        '
        'lbPrinterSettingsColor
        '
        Me.lbPrinterSettingsColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterSettingsColor.Editable = False
        Me.lbPrinterSettingsColor.FitToGrid = False
        Me.lbPrinterSettingsColor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsColor.FixLanguage = False
        Me.lbPrinterSettingsColor.Glass = False
        Me.lbPrinterSettingsColor.Heading = False
        Me.lbPrinterSettingsColor.HelpKeyword = Nothing
        Me.lbPrinterSettingsColor.HelpNamespace = Nothing
        Me.lbPrinterSettingsColor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsColor.HelpString = Nothing
        Me.lbPrinterSettingsColor.Location = New System.Drawing.Point(220, 24)
        Me.lbPrinterSettingsColor.Mark = False
        Me.lbPrinterSettingsColor.Name = "lbPrinterSettingsColor"
        Me.lbPrinterSettingsColor.ReducedEditable = False
        Me.lbPrinterSettingsColor.ShowHelp = False
        Me.lbPrinterSettingsColor.Size = New System.Drawing.Size(68, 16)
        Me.lbPrinterSettingsColor.TabIndex = 2
        Me.lbPrinterSettingsColor.Text = "Farbdruck"
        Me.lbPrinterSettingsColor.TextOnlyEditable = False
        '
        'lbPrinterSettingsDublex
        '
        Me.lbPrinterSettingsDublex.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterSettingsDublex.Editable = False
        Me.lbPrinterSettingsDublex.FitToGrid = False
        Me.lbPrinterSettingsDublex.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsDublex.FixLanguage = False
        Me.lbPrinterSettingsDublex.Glass = False
        Me.lbPrinterSettingsDublex.Heading = False
        Me.lbPrinterSettingsDublex.HelpKeyword = Nothing
        Me.lbPrinterSettingsDublex.HelpNamespace = Nothing
        Me.lbPrinterSettingsDublex.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsDublex.HelpString = Nothing
        Me.lbPrinterSettingsDublex.Location = New System.Drawing.Point(5, 24)
        Me.lbPrinterSettingsDublex.Mark = False
        Me.lbPrinterSettingsDublex.Name = "lbPrinterSettingsDublex"
        Me.lbPrinterSettingsDublex.ReducedEditable = False
        Me.lbPrinterSettingsDublex.ShowHelp = False
        Me.lbPrinterSettingsDublex.Size = New System.Drawing.Size(101, 16)
        Me.lbPrinterSettingsDublex.TabIndex = 0
        Me.lbPrinterSettingsDublex.Text = "Beidseitiger Druck"
        Me.lbPrinterSettingsDublex.TextOnlyEditable = False
        '
        'frPrintOptions
        '
        Me.frPrintOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPrintOptions.Controls.Add(Me.panPrinterColor)
        Me.frPrintOptions.Controls.Add(Me.panPrinterDublex)
        Me.frPrintOptions.Controls.Add(Me.coPrinterPaperSource)
        Me.frPrintOptions.Controls.Add(Me.lbPrinterPaperSource)
        Me.frPrintOptions.Controls.Add(Me.coPrinterResolutions)
        Me.frPrintOptions.Controls.Add(Me.lbPrinterResolutions)
        Me.frPrintOptions.Controls.Add(Me.coPrinterPaperSizes)
        Me.frPrintOptions.Controls.Add(Me.lbPrinterPaperSizes)
        Me.frPrintOptions.Controls.Add(Me.dfPrinterMaxCopies)
        Me.frPrintOptions.Controls.Add(Me.lbMaxCopies)
        Me.frPrintOptions.Controls.Add(Me.dfPrinterLandscapeAngle)
        Me.frPrintOptions.Controls.Add(Me.lbPrinterLandscapeAngle)
        Me.frPrintOptions.Controls.Add(Me.lbPrinterColor)
        Me.frPrintOptions.Controls.Add(Me.lbPrinterDublex)
        Me.frPrintOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.frPrintOptions.Editable = False
        Me.frPrintOptions.FitToGrid = False
        Me.frPrintOptions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrintOptions.FixLanguage = False
        Me.frPrintOptions.Glass = False
        Me.frPrintOptions.Location = New System.Drawing.Point(6, 185)
        Me.frPrintOptions.Mark = False
        Me.frPrintOptions.Name = "frPrintOptions"
        Me.frPrintOptions.ReducedEditable = False
        Me.frPrintOptions.Root = False
        Me.frPrintOptions.Size = New System.Drawing.Size(840, 100)
        Me.frPrintOptions.TabIndex = 2
        Me.frPrintOptions.TabStop = False
        Me.frPrintOptions.Text = "Eigenschaften"
        Me.frPrintOptions.TextOnlyEditable = False
        Me.frPrintOptions.TranslateDeleteQuestion = ""
        '
        'panPrinterColor
        '
        Me.panPrinterColor.Controls.Add(Me.rbPrinterColorNo)
        Me.panPrinterColor.Controls.Add(Me.rbPrinterColorYes)
        Me.panPrinterColor.Location = New System.Drawing.Point(294, 22)
        Me.panPrinterColor.Name = "panPrinterColor"
        Me.panPrinterColor.Size = New System.Drawing.Size(105, 28)
        Me.panPrinterColor.TabIndex = 3
        '
        'rbPrinterColorNo
        '
        Me.rbPrinterColorNo.AutoCheck = False
        Me.rbPrinterColorNo.AutoSize = True
        Me.rbPrinterColorNo.Checked = True
        Me.rbPrinterColorNo.Code = Nothing
        Me.rbPrinterColorNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrinterColorNo.Editable = False
        Me.rbPrinterColorNo.FitToGrid = False
        Me.rbPrinterColorNo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterColorNo.FixLanguage = False
        Me.rbPrinterColorNo.Glass = False
        Me.rbPrinterColorNo.GroupName = Nothing
        Me.rbPrinterColorNo.HelpKeyword = Nothing
        Me.rbPrinterColorNo.HelpNamespace = Nothing
        Me.rbPrinterColorNo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterColorNo.HelpString = Nothing
        Me.rbPrinterColorNo.Location = New System.Drawing.Point(55, 5)
        Me.rbPrinterColorNo.Mark = False
        Me.rbPrinterColorNo.Name = "rbPrinterColorNo"
        Me.rbPrinterColorNo.OldName = ""
        Me.rbPrinterColorNo.ReducedEditable = False
        Me.rbPrinterColorNo.ShowHelp = False
        Me.rbPrinterColorNo.Size = New System.Drawing.Size(45, 17)
        Me.rbPrinterColorNo.TabIndex = 1
        Me.rbPrinterColorNo.TabStop = True
        Me.rbPrinterColorNo.Text = "nein"
        Me.rbPrinterColorNo.TextOnlyEditable = False
        Me.rbPrinterColorNo.ToolTipText = ""
        Me.rbPrinterColorNo.UseVisualStyleBackColor = True
        Me.rbPrinterColorNo.Valence = 0
        '
        'rbPrinterColorYes
        '
        Me.rbPrinterColorYes.AutoCheck = False
        Me.rbPrinterColorYes.AutoSize = True
        Me.rbPrinterColorYes.Code = Nothing
        Me.rbPrinterColorYes.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrinterColorYes.Editable = False
        Me.rbPrinterColorYes.FitToGrid = False
        Me.rbPrinterColorYes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterColorYes.FixLanguage = False
        Me.rbPrinterColorYes.Glass = False
        Me.rbPrinterColorYes.GroupName = Nothing
        Me.rbPrinterColorYes.HelpKeyword = Nothing
        Me.rbPrinterColorYes.HelpNamespace = Nothing
        Me.rbPrinterColorYes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterColorYes.HelpString = Nothing
        Me.rbPrinterColorYes.Location = New System.Drawing.Point(5, 5)
        Me.rbPrinterColorYes.Mark = False
        Me.rbPrinterColorYes.Name = "rbPrinterColorYes"
        Me.rbPrinterColorYes.OldName = ""
        Me.rbPrinterColorYes.ReducedEditable = False
        Me.rbPrinterColorYes.ShowHelp = False
        Me.rbPrinterColorYes.Size = New System.Drawing.Size(33, 17)
        Me.rbPrinterColorYes.TabIndex = 0
        Me.rbPrinterColorYes.TabStop = True
        Me.rbPrinterColorYes.Text = "ja"
        Me.rbPrinterColorYes.TextOnlyEditable = False
        Me.rbPrinterColorYes.ToolTipText = ""
        Me.rbPrinterColorYes.UseVisualStyleBackColor = True
        Me.rbPrinterColorYes.Valence = 0
        '
        'panPrinterDublex
        '
        Me.panPrinterDublex.Controls.Add(Me.rbPrinterDublexNo)
        Me.panPrinterDublex.Controls.Add(Me.rbPrinterDublexYes)
        Me.panPrinterDublex.Location = New System.Drawing.Point(108, 22)
        Me.panPrinterDublex.Name = "panPrinterDublex"
        Me.panPrinterDublex.Size = New System.Drawing.Size(105, 28)
        Me.panPrinterDublex.TabIndex = 1
        '
        'rbPrinterDublexNo
        '
        Me.rbPrinterDublexNo.AutoCheck = False
        Me.rbPrinterDublexNo.AutoSize = True
        Me.rbPrinterDublexNo.Checked = True
        Me.rbPrinterDublexNo.Code = Nothing
        Me.rbPrinterDublexNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrinterDublexNo.Editable = False
        Me.rbPrinterDublexNo.FitToGrid = False
        Me.rbPrinterDublexNo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterDublexNo.FixLanguage = False
        Me.rbPrinterDublexNo.Glass = False
        Me.rbPrinterDublexNo.GroupName = Nothing
        Me.rbPrinterDublexNo.HelpKeyword = Nothing
        Me.rbPrinterDublexNo.HelpNamespace = Nothing
        Me.rbPrinterDublexNo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterDublexNo.HelpString = Nothing
        Me.rbPrinterDublexNo.Location = New System.Drawing.Point(55, 5)
        Me.rbPrinterDublexNo.Mark = False
        Me.rbPrinterDublexNo.Name = "rbPrinterDublexNo"
        Me.rbPrinterDublexNo.OldName = ""
        Me.rbPrinterDublexNo.ReducedEditable = False
        Me.rbPrinterDublexNo.ShowHelp = False
        Me.rbPrinterDublexNo.Size = New System.Drawing.Size(45, 17)
        Me.rbPrinterDublexNo.TabIndex = 1
        Me.rbPrinterDublexNo.TabStop = True
        Me.rbPrinterDublexNo.Text = "nein"
        Me.rbPrinterDublexNo.TextOnlyEditable = False
        Me.rbPrinterDublexNo.ToolTipText = ""
        Me.rbPrinterDublexNo.UseVisualStyleBackColor = True
        Me.rbPrinterDublexNo.Valence = 0
        '
        'rbPrinterDublexYes
        '
        Me.rbPrinterDublexYes.AutoCheck = False
        Me.rbPrinterDublexYes.AutoSize = True
        Me.rbPrinterDublexYes.Code = Nothing
        Me.rbPrinterDublexYes.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrinterDublexYes.Editable = False
        Me.rbPrinterDublexYes.FitToGrid = False
        Me.rbPrinterDublexYes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterDublexYes.FixLanguage = False
        Me.rbPrinterDublexYes.Glass = False
        Me.rbPrinterDublexYes.GroupName = Nothing
        Me.rbPrinterDublexYes.HelpKeyword = Nothing
        Me.rbPrinterDublexYes.HelpNamespace = Nothing
        Me.rbPrinterDublexYes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterDublexYes.HelpString = Nothing
        Me.rbPrinterDublexYes.Location = New System.Drawing.Point(5, 5)
        Me.rbPrinterDublexYes.Mark = False
        Me.rbPrinterDublexYes.Name = "rbPrinterDublexYes"
        Me.rbPrinterDublexYes.OldName = ""
        Me.rbPrinterDublexYes.ReducedEditable = False
        Me.rbPrinterDublexYes.ShowHelp = False
        Me.rbPrinterDublexYes.Size = New System.Drawing.Size(33, 17)
        Me.rbPrinterDublexYes.TabIndex = 0
        Me.rbPrinterDublexYes.TabStop = True
        Me.rbPrinterDublexYes.Text = "ja"
        Me.rbPrinterDublexYes.TextOnlyEditable = False
        Me.rbPrinterDublexYes.ToolTipText = ""
        Me.rbPrinterDublexYes.UseVisualStyleBackColor = True
        Me.rbPrinterDublexYes.Valence = 0
        '
        'coPrinterPaperSource
        '
        Me.coPrinterPaperSource.AutoCompleteInList = False
        Me.coPrinterPaperSource.Code = Nothing
        Me.coPrinterPaperSource.DropDownListAlternativeDrawMode = False
        Me.coPrinterPaperSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coPrinterPaperSource.Editable = False
        Me.coPrinterPaperSource.FitToGrid = False
        Me.coPrinterPaperSource.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coPrinterPaperSource.FixLanguage = False
        Me.coPrinterPaperSource.HelpKeyword = Nothing
        Me.coPrinterPaperSource.HelpNamespace = Nothing
        Me.coPrinterPaperSource.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coPrinterPaperSource.HelpString = Nothing
        Me.coPrinterPaperSource.LanguageBox = False
        Me.coPrinterPaperSource.Location = New System.Drawing.Point(652, 65)
        Me.coPrinterPaperSource.Mark = False
        Me.coPrinterPaperSource.Name = "coPrinterPaperSource"
        Me.coPrinterPaperSource.OldName = ""
        Me.coPrinterPaperSource.PrimaryKey = False
        Me.coPrinterPaperSource.PrimaryKeyIndex = 0
        Me.coPrinterPaperSource.PrimayKeyList = False
        Me.coPrinterPaperSource.PrimayKeyListEmptyEntry = False
        Me.coPrinterPaperSource.ReadOnly = False
        Me.coPrinterPaperSource.ReducedEditable = False
        Me.coPrinterPaperSource.ShowHelp = False
        Me.coPrinterPaperSource.Size = New System.Drawing.Size(181, 21)
        Me.coPrinterPaperSource.SqlStatement = Nothing
        Me.coPrinterPaperSource.TabIndex = 13
        Me.coPrinterPaperSource.TextOnlyEditable = False
        Me.coPrinterPaperSource.ToolTipText = ""
        '
        'lbPrinterPaperSource
        '
        Me.lbPrinterPaperSource.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterPaperSource.Editable = False
        Me.lbPrinterPaperSource.FitToGrid = False
        Me.lbPrinterPaperSource.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterPaperSource.FixLanguage = False
        Me.lbPrinterPaperSource.Glass = False
        Me.lbPrinterPaperSource.Heading = False
        Me.lbPrinterPaperSource.HelpKeyword = Nothing
        Me.lbPrinterPaperSource.HelpNamespace = Nothing
        Me.lbPrinterPaperSource.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterPaperSource.HelpString = Nothing
        Me.lbPrinterPaperSource.Location = New System.Drawing.Point(553, 67)
        Me.lbPrinterPaperSource.Mark = False
        Me.lbPrinterPaperSource.Name = "lbPrinterPaperSource"
        Me.lbPrinterPaperSource.ReducedEditable = False
        Me.lbPrinterPaperSource.ShowHelp = False
        Me.lbPrinterPaperSource.Size = New System.Drawing.Size(93, 16)
        Me.lbPrinterPaperSource.TabIndex = 12
        Me.lbPrinterPaperSource.Text = "Papiereinzüge"
        Me.lbPrinterPaperSource.TextOnlyEditable = False
        '
        'coPrinterResolutions
        '
        Me.coPrinterResolutions.AutoCompleteInList = False
        Me.coPrinterResolutions.Code = Nothing
        Me.coPrinterResolutions.DropDownListAlternativeDrawMode = False
        Me.coPrinterResolutions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coPrinterResolutions.Editable = False
        Me.coPrinterResolutions.FitToGrid = False
        Me.coPrinterResolutions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coPrinterResolutions.FixLanguage = False
        Me.coPrinterResolutions.HelpKeyword = Nothing
        Me.coPrinterResolutions.HelpNamespace = Nothing
        Me.coPrinterResolutions.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coPrinterResolutions.HelpString = Nothing
        Me.coPrinterResolutions.LanguageBox = False
        Me.coPrinterResolutions.Location = New System.Drawing.Point(393, 65)
        Me.coPrinterResolutions.Mark = False
        Me.coPrinterResolutions.Name = "coPrinterResolutions"
        Me.coPrinterResolutions.OldName = ""
        Me.coPrinterResolutions.PrimaryKey = False
        Me.coPrinterResolutions.PrimaryKeyIndex = 0
        Me.coPrinterResolutions.PrimayKeyList = False
        Me.coPrinterResolutions.PrimayKeyListEmptyEntry = False
        Me.coPrinterResolutions.ReadOnly = False
        Me.coPrinterResolutions.ReducedEditable = False
        Me.coPrinterResolutions.ShowHelp = False
        Me.coPrinterResolutions.Size = New System.Drawing.Size(131, 21)
        Me.coPrinterResolutions.SqlStatement = Nothing
        Me.coPrinterResolutions.TabIndex = 11
        Me.coPrinterResolutions.TextOnlyEditable = False
        Me.coPrinterResolutions.ToolTipText = ""
        '
        'lbPrinterResolutions
        '
        Me.lbPrinterResolutions.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterResolutions.Editable = False
        Me.lbPrinterResolutions.FitToGrid = False
        Me.lbPrinterResolutions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterResolutions.FixLanguage = False
        Me.lbPrinterResolutions.Glass = False
        Me.lbPrinterResolutions.Heading = False
        Me.lbPrinterResolutions.HelpKeyword = Nothing
        Me.lbPrinterResolutions.HelpNamespace = Nothing
        Me.lbPrinterResolutions.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterResolutions.HelpString = Nothing
        Me.lbPrinterResolutions.Location = New System.Drawing.Point(286, 67)
        Me.lbPrinterResolutions.Mark = False
        Me.lbPrinterResolutions.Name = "lbPrinterResolutions"
        Me.lbPrinterResolutions.ReducedEditable = False
        Me.lbPrinterResolutions.ShowHelp = False
        Me.lbPrinterResolutions.Size = New System.Drawing.Size(93, 16)
        Me.lbPrinterResolutions.TabIndex = 10
        Me.lbPrinterResolutions.Text = "Auflösungen"
        Me.lbPrinterResolutions.TextOnlyEditable = False
        '
        'coPrinterPaperSizes
        '
        Me.coPrinterPaperSizes.AutoCompleteInList = False
        Me.coPrinterPaperSizes.Code = Nothing
        Me.coPrinterPaperSizes.DropDownListAlternativeDrawMode = False
        Me.coPrinterPaperSizes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coPrinterPaperSizes.Editable = False
        Me.coPrinterPaperSizes.FitToGrid = False
        Me.coPrinterPaperSizes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coPrinterPaperSizes.FixLanguage = False
        Me.coPrinterPaperSizes.HelpKeyword = Nothing
        Me.coPrinterPaperSizes.HelpNamespace = Nothing
        Me.coPrinterPaperSizes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coPrinterPaperSizes.HelpString = Nothing
        Me.coPrinterPaperSizes.LanguageBox = False
        Me.coPrinterPaperSizes.Location = New System.Drawing.Point(132, 65)
        Me.coPrinterPaperSizes.Mark = False
        Me.coPrinterPaperSizes.Name = "coPrinterPaperSizes"
        Me.coPrinterPaperSizes.OldName = ""
        Me.coPrinterPaperSizes.PrimaryKey = False
        Me.coPrinterPaperSizes.PrimaryKeyIndex = 0
        Me.coPrinterPaperSizes.PrimayKeyList = False
        Me.coPrinterPaperSizes.PrimayKeyListEmptyEntry = False
        Me.coPrinterPaperSizes.ReadOnly = False
        Me.coPrinterPaperSizes.ReducedEditable = False
        Me.coPrinterPaperSizes.ShowHelp = False
        Me.coPrinterPaperSizes.Size = New System.Drawing.Size(131, 21)
        Me.coPrinterPaperSizes.SqlStatement = Nothing
        Me.coPrinterPaperSizes.TabIndex = 9
        Me.coPrinterPaperSizes.TextOnlyEditable = False
        Me.coPrinterPaperSizes.ToolTipText = ""
        '
        'lbPrinterPaperSizes
        '
        Me.lbPrinterPaperSizes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterPaperSizes.Editable = False
        Me.lbPrinterPaperSizes.FitToGrid = False
        Me.lbPrinterPaperSizes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterPaperSizes.FixLanguage = False
        Me.lbPrinterPaperSizes.Glass = False
        Me.lbPrinterPaperSizes.Heading = False
        Me.lbPrinterPaperSizes.HelpKeyword = Nothing
        Me.lbPrinterPaperSizes.HelpNamespace = Nothing
        Me.lbPrinterPaperSizes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterPaperSizes.HelpString = Nothing
        Me.lbPrinterPaperSizes.Location = New System.Drawing.Point(6, 67)
        Me.lbPrinterPaperSizes.Mark = False
        Me.lbPrinterPaperSizes.Name = "lbPrinterPaperSizes"
        Me.lbPrinterPaperSizes.ReducedEditable = False
        Me.lbPrinterPaperSizes.ShowHelp = False
        Me.lbPrinterPaperSizes.Size = New System.Drawing.Size(119, 16)
        Me.lbPrinterPaperSizes.TabIndex = 8
        Me.lbPrinterPaperSizes.Text = "Papierformate"
        Me.lbPrinterPaperSizes.TextOnlyEditable = False
        '
        'dfPrinterMaxCopies
        '
        Me.dfPrinterMaxCopies.AutoTime = False
        Me.dfPrinterMaxCopies.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterMaxCopies.Code = Nothing
        Me.dfPrinterMaxCopies.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterMaxCopies.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterMaxCopies.Editable = False
        Me.dfPrinterMaxCopies.ErrorProvider = True
        Me.dfPrinterMaxCopies.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterMaxCopies.FitToGrid = False
        Me.dfPrinterMaxCopies.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterMaxCopies.FixLanguage = False
        Me.dfPrinterMaxCopies.Format = ""
        Me.dfPrinterMaxCopies.HelpKeyword = Nothing
        Me.dfPrinterMaxCopies.HelpNamespace = Nothing
        Me.dfPrinterMaxCopies.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterMaxCopies.HelpString = Nothing
        Me.dfPrinterMaxCopies.Location = New System.Drawing.Point(556, 26)
        Me.dfPrinterMaxCopies.Mark = False
        Me.dfPrinterMaxCopies.Mask = ""
        Me.dfPrinterMaxCopies.MaxValue = 0.0R
        Me.dfPrinterMaxCopies.MinValue = 0.0R
        Me.dfPrinterMaxCopies.Name = "dfPrinterMaxCopies"
        Me.dfPrinterMaxCopies.OldName = ""
        Me.dfPrinterMaxCopies.PrimaryKey = False
        Me.dfPrinterMaxCopies.PrimaryKeyIndex = 0
        Me.dfPrinterMaxCopies.ReadOnly = True
        Me.dfPrinterMaxCopies.ReadOnlyField = True
        Me.dfPrinterMaxCopies.ReducedEditable = False
        Me.dfPrinterMaxCopies.ShowHelp = False
        Me.dfPrinterMaxCopies.Size = New System.Drawing.Size(46, 20)
        Me.dfPrinterMaxCopies.SubMask = ""
        Me.dfPrinterMaxCopies.TabIndex = 5
        Me.dfPrinterMaxCopies.TabStop = False
        Me.dfPrinterMaxCopies.TextOnlyEditable = False
        Me.dfPrinterMaxCopies.ToolTipText = ""
        Me.dfPrinterMaxCopies.Valence = 0
        Me.dfPrinterMaxCopies.Value = ""
        '
        'lbMaxCopies
        '
        Me.lbMaxCopies.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMaxCopies.Editable = False
        Me.lbMaxCopies.FitToGrid = False
        Me.lbMaxCopies.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMaxCopies.FixLanguage = False
        Me.lbMaxCopies.Glass = False
        Me.lbMaxCopies.Heading = False
        Me.lbMaxCopies.HelpKeyword = Nothing
        Me.lbMaxCopies.HelpNamespace = Nothing
        Me.lbMaxCopies.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMaxCopies.HelpString = Nothing
        Me.lbMaxCopies.Location = New System.Drawing.Point(427, 28)
        Me.lbMaxCopies.Mark = False
        Me.lbMaxCopies.Name = "lbMaxCopies"
        Me.lbMaxCopies.ReducedEditable = False
        Me.lbMaxCopies.ShowHelp = False
        Me.lbMaxCopies.Size = New System.Drawing.Size(116, 16)
        Me.lbMaxCopies.TabIndex = 4
        Me.lbMaxCopies.Text = "Maximale Exemplare"
        Me.lbMaxCopies.TextOnlyEditable = False
        '
        'dfPrinterLandscapeAngle
        '
        Me.dfPrinterLandscapeAngle.AutoTime = False
        Me.dfPrinterLandscapeAngle.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterLandscapeAngle.Code = Nothing
        Me.dfPrinterLandscapeAngle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterLandscapeAngle.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterLandscapeAngle.Editable = False
        Me.dfPrinterLandscapeAngle.ErrorProvider = True
        Me.dfPrinterLandscapeAngle.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterLandscapeAngle.FitToGrid = False
        Me.dfPrinterLandscapeAngle.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterLandscapeAngle.FixLanguage = False
        Me.dfPrinterLandscapeAngle.Format = ""
        Me.dfPrinterLandscapeAngle.HelpKeyword = Nothing
        Me.dfPrinterLandscapeAngle.HelpNamespace = Nothing
        Me.dfPrinterLandscapeAngle.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterLandscapeAngle.HelpString = Nothing
        Me.dfPrinterLandscapeAngle.Location = New System.Drawing.Point(788, 26)
        Me.dfPrinterLandscapeAngle.Mark = False
        Me.dfPrinterLandscapeAngle.Mask = ""
        Me.dfPrinterLandscapeAngle.MaxValue = 0.0R
        Me.dfPrinterLandscapeAngle.MinValue = 0.0R
        Me.dfPrinterLandscapeAngle.Name = "dfPrinterLandscapeAngle"
        Me.dfPrinterLandscapeAngle.OldName = ""
        Me.dfPrinterLandscapeAngle.PrimaryKey = False
        Me.dfPrinterLandscapeAngle.PrimaryKeyIndex = 0
        Me.dfPrinterLandscapeAngle.ReadOnly = True
        Me.dfPrinterLandscapeAngle.ReadOnlyField = True
        Me.dfPrinterLandscapeAngle.ReducedEditable = False
        Me.dfPrinterLandscapeAngle.ShowHelp = False
        Me.dfPrinterLandscapeAngle.Size = New System.Drawing.Size(45, 20)
        Me.dfPrinterLandscapeAngle.SubMask = ""
        Me.dfPrinterLandscapeAngle.TabIndex = 7
        Me.dfPrinterLandscapeAngle.TabStop = False
        Me.dfPrinterLandscapeAngle.TextOnlyEditable = False
        Me.dfPrinterLandscapeAngle.ToolTipText = ""
        Me.dfPrinterLandscapeAngle.Valence = 0
        Me.dfPrinterLandscapeAngle.Value = ""
        '
        'lbPrinterLandscapeAngle
        '
        Me.lbPrinterLandscapeAngle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterLandscapeAngle.Editable = False
        Me.lbPrinterLandscapeAngle.FitToGrid = False
        Me.lbPrinterLandscapeAngle.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterLandscapeAngle.FixLanguage = False
        Me.lbPrinterLandscapeAngle.Glass = False
        Me.lbPrinterLandscapeAngle.Heading = False
        Me.lbPrinterLandscapeAngle.HelpKeyword = Nothing
        Me.lbPrinterLandscapeAngle.HelpNamespace = Nothing
        Me.lbPrinterLandscapeAngle.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterLandscapeAngle.HelpString = Nothing
        Me.lbPrinterLandscapeAngle.Location = New System.Drawing.Point(650, 28)
        Me.lbPrinterLandscapeAngle.Mark = False
        Me.lbPrinterLandscapeAngle.Name = "lbPrinterLandscapeAngle"
        Me.lbPrinterLandscapeAngle.ReducedEditable = False
        Me.lbPrinterLandscapeAngle.ShowHelp = False
        Me.lbPrinterLandscapeAngle.Size = New System.Drawing.Size(120, 16)
        Me.lbPrinterLandscapeAngle.TabIndex = 6
        Me.lbPrinterLandscapeAngle.Text = "Drehwinkel Querformat"
        Me.lbPrinterLandscapeAngle.TextOnlyEditable = False
        '
        'lbPrinterColor
        '
        Me.lbPrinterColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterColor.Editable = False
        Me.lbPrinterColor.FitToGrid = False
        Me.lbPrinterColor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterColor.FixLanguage = False
        Me.lbPrinterColor.Glass = False
        Me.lbPrinterColor.Heading = False
        Me.lbPrinterColor.HelpKeyword = Nothing
        Me.lbPrinterColor.HelpNamespace = Nothing
        Me.lbPrinterColor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterColor.HelpString = Nothing
        Me.lbPrinterColor.Location = New System.Drawing.Point(219, 28)
        Me.lbPrinterColor.Mark = False
        Me.lbPrinterColor.Name = "lbPrinterColor"
        Me.lbPrinterColor.ReducedEditable = False
        Me.lbPrinterColor.ShowHelp = False
        Me.lbPrinterColor.Size = New System.Drawing.Size(68, 16)
        Me.lbPrinterColor.TabIndex = 2
        Me.lbPrinterColor.Text = "Farbdruck"
        Me.lbPrinterColor.TextOnlyEditable = False
        '
        'lbPrinterDublex
        '
        Me.lbPrinterDublex.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterDublex.Editable = False
        Me.lbPrinterDublex.FitToGrid = False
        Me.lbPrinterDublex.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterDublex.FixLanguage = False
        Me.lbPrinterDublex.Glass = False
        Me.lbPrinterDublex.Heading = False
        Me.lbPrinterDublex.HelpKeyword = Nothing
        Me.lbPrinterDublex.HelpNamespace = Nothing
        Me.lbPrinterDublex.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterDublex.HelpString = Nothing
        Me.lbPrinterDublex.Location = New System.Drawing.Point(5, 28)
        Me.lbPrinterDublex.Mark = False
        Me.lbPrinterDublex.Name = "lbPrinterDublex"
        Me.lbPrinterDublex.ReducedEditable = False
        Me.lbPrinterDublex.ShowHelp = False
        Me.lbPrinterDublex.Size = New System.Drawing.Size(102, 16)
        Me.lbPrinterDublex.TabIndex = 0
        Me.lbPrinterDublex.Text = "Beidseitiger Druck"
        Me.lbPrinterDublex.TextOnlyEditable = False
        '
        'frPrinterStat
        '
        Me.frPrinterStat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPrinterStat.Controls.Add(Me.dfPrinterConnection)
        Me.frPrinterStat.Controls.Add(Me.lbPrinterConnection)
        Me.frPrinterStat.Controls.Add(Me.dfPrinterToner)
        Me.frPrinterStat.Controls.Add(Me.lbPrinterToner)
        Me.frPrinterStat.Controls.Add(Me.dfPrinterPaper)
        Me.frPrinterStat.Controls.Add(Me.lbPrinterPaper)
        Me.frPrinterStat.Controls.Add(Me.dfExtendedDetectedErrorState)
        Me.frPrinterStat.Controls.Add(Me.lbExtendedDetectedErrorState)
        Me.frPrinterStat.Controls.Add(Me.dfExtendedPrinterStatus)
        Me.frPrinterStat.Controls.Add(Me.lbExtendedPrinterStatus)
        Me.frPrinterStat.Controls.Add(Me.dfPrinterWorkOffline)
        Me.frPrinterStat.Controls.Add(Me.lbPrinterWorkOffline)
        Me.frPrinterStat.Cursor = System.Windows.Forms.Cursors.Default
        Me.frPrinterStat.Editable = False
        Me.frPrinterStat.FitToGrid = False
        Me.frPrinterStat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrinterStat.FixLanguage = False
        Me.frPrinterStat.Glass = False
        Me.frPrinterStat.Location = New System.Drawing.Point(5, 73)
        Me.frPrinterStat.Mark = False
        Me.frPrinterStat.Name = "frPrinterStat"
        Me.frPrinterStat.ReducedEditable = False
        Me.frPrinterStat.Root = False
        Me.frPrinterStat.Size = New System.Drawing.Size(840, 106)
        Me.frPrinterStat.TabIndex = 1
        Me.frPrinterStat.TabStop = False
        Me.frPrinterStat.Text = "Druckerstatus"
        Me.frPrinterStat.TextOnlyEditable = False
        Me.frPrinterStat.TranslateDeleteQuestion = ""
        '
        'dfPrinterConnection
        '
        Me.dfPrinterConnection.AutoTime = False
        Me.dfPrinterConnection.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterConnection.Code = Nothing
        Me.dfPrinterConnection.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterConnection.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterConnection.Editable = False
        Me.dfPrinterConnection.ErrorProvider = True
        Me.dfPrinterConnection.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterConnection.FitToGrid = False
        Me.dfPrinterConnection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterConnection.FixLanguage = False
        Me.dfPrinterConnection.Format = ""
        Me.dfPrinterConnection.HelpKeyword = Nothing
        Me.dfPrinterConnection.HelpNamespace = Nothing
        Me.dfPrinterConnection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterConnection.HelpString = Nothing
        Me.dfPrinterConnection.Location = New System.Drawing.Point(557, 23)
        Me.dfPrinterConnection.Mark = False
        Me.dfPrinterConnection.Mask = ""
        Me.dfPrinterConnection.MaxValue = 0.0R
        Me.dfPrinterConnection.MinValue = 0.0R
        Me.dfPrinterConnection.Name = "dfPrinterConnection"
        Me.dfPrinterConnection.OldName = ""
        Me.dfPrinterConnection.PrimaryKey = False
        Me.dfPrinterConnection.PrimaryKeyIndex = 0
        Me.dfPrinterConnection.ReadOnly = True
        Me.dfPrinterConnection.ReadOnlyField = True
        Me.dfPrinterConnection.ReducedEditable = False
        Me.dfPrinterConnection.ShowHelp = False
        Me.dfPrinterConnection.Size = New System.Drawing.Size(277, 20)
        Me.dfPrinterConnection.SubMask = ""
        Me.dfPrinterConnection.TabIndex = 7
        Me.dfPrinterConnection.TabStop = False
        Me.dfPrinterConnection.TextOnlyEditable = False
        Me.dfPrinterConnection.ToolTipText = ""
        Me.dfPrinterConnection.Valence = 0
        Me.dfPrinterConnection.Value = ""
        '
        'lbPrinterConnection
        '
        Me.lbPrinterConnection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterConnection.Editable = False
        Me.lbPrinterConnection.FitToGrid = False
        Me.lbPrinterConnection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterConnection.FixLanguage = False
        Me.lbPrinterConnection.Glass = False
        Me.lbPrinterConnection.Heading = False
        Me.lbPrinterConnection.HelpKeyword = Nothing
        Me.lbPrinterConnection.HelpNamespace = Nothing
        Me.lbPrinterConnection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterConnection.HelpString = Nothing
        Me.lbPrinterConnection.Location = New System.Drawing.Point(428, 25)
        Me.lbPrinterConnection.Mark = False
        Me.lbPrinterConnection.Name = "lbPrinterConnection"
        Me.lbPrinterConnection.ReducedEditable = False
        Me.lbPrinterConnection.ShowHelp = False
        Me.lbPrinterConnection.Size = New System.Drawing.Size(123, 16)
        Me.lbPrinterConnection.TabIndex = 6
        Me.lbPrinterConnection.Text = "Anschlussart"
        Me.lbPrinterConnection.TextOnlyEditable = False
        '
        'dfPrinterToner
        '
        Me.dfPrinterToner.AutoTime = False
        Me.dfPrinterToner.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterToner.Code = Nothing
        Me.dfPrinterToner.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterToner.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterToner.Editable = False
        Me.dfPrinterToner.ErrorProvider = True
        Me.dfPrinterToner.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterToner.FitToGrid = False
        Me.dfPrinterToner.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterToner.FixLanguage = False
        Me.dfPrinterToner.Format = ""
        Me.dfPrinterToner.HelpKeyword = Nothing
        Me.dfPrinterToner.HelpNamespace = Nothing
        Me.dfPrinterToner.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterToner.HelpString = Nothing
        Me.dfPrinterToner.Location = New System.Drawing.Point(557, 76)
        Me.dfPrinterToner.Mark = False
        Me.dfPrinterToner.Mask = ""
        Me.dfPrinterToner.MaxValue = 0.0R
        Me.dfPrinterToner.MinValue = 0.0R
        Me.dfPrinterToner.Name = "dfPrinterToner"
        Me.dfPrinterToner.OldName = ""
        Me.dfPrinterToner.PrimaryKey = False
        Me.dfPrinterToner.PrimaryKeyIndex = 0
        Me.dfPrinterToner.ReadOnly = True
        Me.dfPrinterToner.ReadOnlyField = True
        Me.dfPrinterToner.ReducedEditable = False
        Me.dfPrinterToner.ShowHelp = False
        Me.dfPrinterToner.Size = New System.Drawing.Size(277, 20)
        Me.dfPrinterToner.SubMask = ""
        Me.dfPrinterToner.TabIndex = 11
        Me.dfPrinterToner.TabStop = False
        Me.dfPrinterToner.TextOnlyEditable = False
        Me.dfPrinterToner.ToolTipText = ""
        Me.dfPrinterToner.Valence = 0
        Me.dfPrinterToner.Value = ""
        '
        'lbPrinterToner
        '
        Me.lbPrinterToner.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterToner.Editable = False
        Me.lbPrinterToner.FitToGrid = False
        Me.lbPrinterToner.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterToner.FixLanguage = False
        Me.lbPrinterToner.Glass = False
        Me.lbPrinterToner.Heading = False
        Me.lbPrinterToner.HelpKeyword = Nothing
        Me.lbPrinterToner.HelpNamespace = Nothing
        Me.lbPrinterToner.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterToner.HelpString = Nothing
        Me.lbPrinterToner.Location = New System.Drawing.Point(428, 78)
        Me.lbPrinterToner.Mark = False
        Me.lbPrinterToner.Name = "lbPrinterToner"
        Me.lbPrinterToner.ReducedEditable = False
        Me.lbPrinterToner.ShowHelp = False
        Me.lbPrinterToner.Size = New System.Drawing.Size(123, 16)
        Me.lbPrinterToner.TabIndex = 10
        Me.lbPrinterToner.Text = "Toner/Tinte"
        Me.lbPrinterToner.TextOnlyEditable = False
        '
        'dfPrinterPaper
        '
        Me.dfPrinterPaper.AutoTime = False
        Me.dfPrinterPaper.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterPaper.Code = Nothing
        Me.dfPrinterPaper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterPaper.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterPaper.Editable = False
        Me.dfPrinterPaper.ErrorProvider = True
        Me.dfPrinterPaper.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterPaper.FitToGrid = False
        Me.dfPrinterPaper.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterPaper.FixLanguage = False
        Me.dfPrinterPaper.Format = ""
        Me.dfPrinterPaper.HelpKeyword = Nothing
        Me.dfPrinterPaper.HelpNamespace = Nothing
        Me.dfPrinterPaper.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterPaper.HelpString = Nothing
        Me.dfPrinterPaper.Location = New System.Drawing.Point(133, 76)
        Me.dfPrinterPaper.Mark = False
        Me.dfPrinterPaper.Mask = ""
        Me.dfPrinterPaper.MaxValue = 0.0R
        Me.dfPrinterPaper.MinValue = 0.0R
        Me.dfPrinterPaper.Name = "dfPrinterPaper"
        Me.dfPrinterPaper.OldName = ""
        Me.dfPrinterPaper.PrimaryKey = False
        Me.dfPrinterPaper.PrimaryKeyIndex = 0
        Me.dfPrinterPaper.ReadOnly = True
        Me.dfPrinterPaper.ReadOnlyField = True
        Me.dfPrinterPaper.ReducedEditable = False
        Me.dfPrinterPaper.ShowHelp = False
        Me.dfPrinterPaper.Size = New System.Drawing.Size(277, 20)
        Me.dfPrinterPaper.SubMask = ""
        Me.dfPrinterPaper.TabIndex = 5
        Me.dfPrinterPaper.TabStop = False
        Me.dfPrinterPaper.TextOnlyEditable = False
        Me.dfPrinterPaper.ToolTipText = ""
        Me.dfPrinterPaper.Valence = 0
        Me.dfPrinterPaper.Value = ""
        '
        'lbPrinterPaper
        '
        Me.lbPrinterPaper.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterPaper.Editable = False
        Me.lbPrinterPaper.FitToGrid = False
        Me.lbPrinterPaper.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterPaper.FixLanguage = False
        Me.lbPrinterPaper.Glass = False
        Me.lbPrinterPaper.Heading = False
        Me.lbPrinterPaper.HelpKeyword = Nothing
        Me.lbPrinterPaper.HelpNamespace = Nothing
        Me.lbPrinterPaper.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterPaper.HelpString = Nothing
        Me.lbPrinterPaper.Location = New System.Drawing.Point(6, 78)
        Me.lbPrinterPaper.Mark = False
        Me.lbPrinterPaper.Name = "lbPrinterPaper"
        Me.lbPrinterPaper.ReducedEditable = False
        Me.lbPrinterPaper.ShowHelp = False
        Me.lbPrinterPaper.Size = New System.Drawing.Size(121, 16)
        Me.lbPrinterPaper.TabIndex = 4
        Me.lbPrinterPaper.Text = "Papier"
        Me.lbPrinterPaper.TextOnlyEditable = False
        '
        'dfExtendedDetectedErrorState
        '
        Me.dfExtendedDetectedErrorState.AutoTime = False
        Me.dfExtendedDetectedErrorState.BackColor = System.Drawing.SystemColors.Control
        Me.dfExtendedDetectedErrorState.Code = Nothing
        Me.dfExtendedDetectedErrorState.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfExtendedDetectedErrorState.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfExtendedDetectedErrorState.Editable = False
        Me.dfExtendedDetectedErrorState.ErrorProvider = True
        Me.dfExtendedDetectedErrorState.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfExtendedDetectedErrorState.FitToGrid = False
        Me.dfExtendedDetectedErrorState.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfExtendedDetectedErrorState.FixLanguage = False
        Me.dfExtendedDetectedErrorState.Format = ""
        Me.dfExtendedDetectedErrorState.HelpKeyword = Nothing
        Me.dfExtendedDetectedErrorState.HelpNamespace = Nothing
        Me.dfExtendedDetectedErrorState.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfExtendedDetectedErrorState.HelpString = Nothing
        Me.dfExtendedDetectedErrorState.Location = New System.Drawing.Point(557, 50)
        Me.dfExtendedDetectedErrorState.Mark = False
        Me.dfExtendedDetectedErrorState.Mask = ""
        Me.dfExtendedDetectedErrorState.MaxValue = 0.0R
        Me.dfExtendedDetectedErrorState.MinValue = 0.0R
        Me.dfExtendedDetectedErrorState.Name = "dfExtendedDetectedErrorState"
        Me.dfExtendedDetectedErrorState.OldName = ""
        Me.dfExtendedDetectedErrorState.PrimaryKey = False
        Me.dfExtendedDetectedErrorState.PrimaryKeyIndex = 0
        Me.dfExtendedDetectedErrorState.ReadOnly = True
        Me.dfExtendedDetectedErrorState.ReadOnlyField = True
        Me.dfExtendedDetectedErrorState.ReducedEditable = False
        Me.dfExtendedDetectedErrorState.ShowHelp = False
        Me.dfExtendedDetectedErrorState.Size = New System.Drawing.Size(277, 20)
        Me.dfExtendedDetectedErrorState.SubMask = ""
        Me.dfExtendedDetectedErrorState.TabIndex = 9
        Me.dfExtendedDetectedErrorState.TabStop = False
        Me.dfExtendedDetectedErrorState.TextOnlyEditable = False
        Me.dfExtendedDetectedErrorState.ToolTipText = ""
        Me.dfExtendedDetectedErrorState.Valence = 0
        Me.dfExtendedDetectedErrorState.Value = ""
        '
        'lbExtendedDetectedErrorState
        '
        Me.lbExtendedDetectedErrorState.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbExtendedDetectedErrorState.Editable = False
        Me.lbExtendedDetectedErrorState.FitToGrid = False
        Me.lbExtendedDetectedErrorState.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbExtendedDetectedErrorState.FixLanguage = False
        Me.lbExtendedDetectedErrorState.Glass = False
        Me.lbExtendedDetectedErrorState.Heading = False
        Me.lbExtendedDetectedErrorState.HelpKeyword = Nothing
        Me.lbExtendedDetectedErrorState.HelpNamespace = Nothing
        Me.lbExtendedDetectedErrorState.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbExtendedDetectedErrorState.HelpString = Nothing
        Me.lbExtendedDetectedErrorState.Location = New System.Drawing.Point(428, 52)
        Me.lbExtendedDetectedErrorState.Mark = False
        Me.lbExtendedDetectedErrorState.Name = "lbExtendedDetectedErrorState"
        Me.lbExtendedDetectedErrorState.ReducedEditable = False
        Me.lbExtendedDetectedErrorState.ShowHelp = False
        Me.lbExtendedDetectedErrorState.Size = New System.Drawing.Size(123, 16)
        Me.lbExtendedDetectedErrorState.TabIndex = 8
        Me.lbExtendedDetectedErrorState.Text = "Fehler"
        Me.lbExtendedDetectedErrorState.TextOnlyEditable = False
        '
        'dfExtendedPrinterStatus
        '
        Me.dfExtendedPrinterStatus.AutoTime = False
        Me.dfExtendedPrinterStatus.BackColor = System.Drawing.SystemColors.Control
        Me.dfExtendedPrinterStatus.Code = Nothing
        Me.dfExtendedPrinterStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfExtendedPrinterStatus.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfExtendedPrinterStatus.Editable = False
        Me.dfExtendedPrinterStatus.ErrorProvider = True
        Me.dfExtendedPrinterStatus.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfExtendedPrinterStatus.FitToGrid = False
        Me.dfExtendedPrinterStatus.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfExtendedPrinterStatus.FixLanguage = False
        Me.dfExtendedPrinterStatus.Format = ""
        Me.dfExtendedPrinterStatus.HelpKeyword = Nothing
        Me.dfExtendedPrinterStatus.HelpNamespace = Nothing
        Me.dfExtendedPrinterStatus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfExtendedPrinterStatus.HelpString = Nothing
        Me.dfExtendedPrinterStatus.Location = New System.Drawing.Point(133, 50)
        Me.dfExtendedPrinterStatus.Mark = False
        Me.dfExtendedPrinterStatus.Mask = ""
        Me.dfExtendedPrinterStatus.MaxValue = 0.0R
        Me.dfExtendedPrinterStatus.MinValue = 0.0R
        Me.dfExtendedPrinterStatus.Name = "dfExtendedPrinterStatus"
        Me.dfExtendedPrinterStatus.OldName = ""
        Me.dfExtendedPrinterStatus.PrimaryKey = False
        Me.dfExtendedPrinterStatus.PrimaryKeyIndex = 0
        Me.dfExtendedPrinterStatus.ReadOnly = True
        Me.dfExtendedPrinterStatus.ReadOnlyField = True
        Me.dfExtendedPrinterStatus.ReducedEditable = False
        Me.dfExtendedPrinterStatus.ShowHelp = False
        Me.dfExtendedPrinterStatus.Size = New System.Drawing.Size(277, 20)
        Me.dfExtendedPrinterStatus.SubMask = ""
        Me.dfExtendedPrinterStatus.TabIndex = 3
        Me.dfExtendedPrinterStatus.TabStop = False
        Me.dfExtendedPrinterStatus.TextOnlyEditable = False
        Me.dfExtendedPrinterStatus.ToolTipText = ""
        Me.dfExtendedPrinterStatus.Valence = 0
        Me.dfExtendedPrinterStatus.Value = ""
        '
        'lbExtendedPrinterStatus
        '
        Me.lbExtendedPrinterStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbExtendedPrinterStatus.Editable = False
        Me.lbExtendedPrinterStatus.FitToGrid = False
        Me.lbExtendedPrinterStatus.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbExtendedPrinterStatus.FixLanguage = False
        Me.lbExtendedPrinterStatus.Glass = False
        Me.lbExtendedPrinterStatus.Heading = False
        Me.lbExtendedPrinterStatus.HelpKeyword = Nothing
        Me.lbExtendedPrinterStatus.HelpNamespace = Nothing
        Me.lbExtendedPrinterStatus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbExtendedPrinterStatus.HelpString = Nothing
        Me.lbExtendedPrinterStatus.Location = New System.Drawing.Point(6, 52)
        Me.lbExtendedPrinterStatus.Mark = False
        Me.lbExtendedPrinterStatus.Name = "lbExtendedPrinterStatus"
        Me.lbExtendedPrinterStatus.ReducedEditable = False
        Me.lbExtendedPrinterStatus.ShowHelp = False
        Me.lbExtendedPrinterStatus.Size = New System.Drawing.Size(121, 16)
        Me.lbExtendedPrinterStatus.TabIndex = 2
        Me.lbExtendedPrinterStatus.Text = "Status"
        Me.lbExtendedPrinterStatus.TextOnlyEditable = False
        '
        'dfPrinterWorkOffline
        '
        Me.dfPrinterWorkOffline.AutoTime = False
        Me.dfPrinterWorkOffline.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterWorkOffline.Code = Nothing
        Me.dfPrinterWorkOffline.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterWorkOffline.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterWorkOffline.Editable = False
        Me.dfPrinterWorkOffline.ErrorProvider = True
        Me.dfPrinterWorkOffline.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterWorkOffline.FitToGrid = False
        Me.dfPrinterWorkOffline.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterWorkOffline.FixLanguage = False
        Me.dfPrinterWorkOffline.Format = ""
        Me.dfPrinterWorkOffline.HelpKeyword = Nothing
        Me.dfPrinterWorkOffline.HelpNamespace = Nothing
        Me.dfPrinterWorkOffline.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterWorkOffline.HelpString = Nothing
        Me.dfPrinterWorkOffline.Location = New System.Drawing.Point(133, 23)
        Me.dfPrinterWorkOffline.Mark = False
        Me.dfPrinterWorkOffline.Mask = ""
        Me.dfPrinterWorkOffline.MaxValue = 0.0R
        Me.dfPrinterWorkOffline.MinValue = 0.0R
        Me.dfPrinterWorkOffline.Name = "dfPrinterWorkOffline"
        Me.dfPrinterWorkOffline.OldName = ""
        Me.dfPrinterWorkOffline.PrimaryKey = False
        Me.dfPrinterWorkOffline.PrimaryKeyIndex = 0
        Me.dfPrinterWorkOffline.ReadOnly = True
        Me.dfPrinterWorkOffline.ReadOnlyField = True
        Me.dfPrinterWorkOffline.ReducedEditable = False
        Me.dfPrinterWorkOffline.ShowHelp = False
    End Sub
End Class
