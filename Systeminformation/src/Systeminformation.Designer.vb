Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Me.frInternet.Controls.Add(Me.lbInternetConnetionTyp)
        Me.frInternet.Controls.Add(Me.lbInternet)
        Me.frInternet.Cursor = System.Windows.Forms.Cursors.Default
        Me.frInternet.Editable = False
        Me.frInternet.FitToGrid = False
        Me.frInternet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frInternet.FixLanguage = False
        Me.frInternet.Glass = False
        Me.frInternet.Location = New System.Drawing.Point(5, 282)
        Me.frInternet.Mark = False
        Me.frInternet.Name = "frInternet"
        Me.frInternet.ReducedEditable = False
        Me.frInternet.Root = False
        Me.frInternet.Size = New System.Drawing.Size(840, 52)
        Me.frInternet.TabIndex = 2
        Me.frInternet.TabStop = False
        Me.frInternet.Text = "Internet"
        Me.frInternet.TextOnlyEditable = False
        Me.frInternet.TranslateDeleteQuestion = ""
        '
        'lbIp6
        '
        Me.lbIp6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbIp6.Editable = False
        Me.lbIp6.FitToGrid = False
        Me.lbIp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbIp6.FixLanguage = False
        Me.lbIp6.Glass = False
        Me.lbIp6.Heading = False
        Me.lbIp6.HelpKeyword = Nothing
        Me.lbIp6.HelpNamespace = Nothing
        Me.lbIp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbIp6.HelpString = Nothing
        Me.lbIp6.Location = New System.Drawing.Point(501, 22)
        Me.lbIp6.Mark = False
        Me.lbIp6.Name = "lbIp6"
        Me.lbIp6.ReducedEditable = False
        Me.lbIp6.ShowHelp = False
        Me.lbIp6.Size = New System.Drawing.Size(50, 16)
        Me.lbIp6.TabIndex = 6
        Me.lbIp6.Text = "IP v6"
        Me.lbIp6.TextOnlyEditable = False
        '
        'dfIp6
        '
        Me.dfIp6.AutoTime = False
        Me.dfIp6.BackColor = System.Drawing.SystemColors.Control
        Me.dfIp6.Code = Nothing
        Me.dfIp6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfIp6.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfIp6.Editable = False
        Me.dfIp6.ErrorProvider = True
        Me.dfIp6.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfIp6.FitToGrid = False
        Me.dfIp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfIp6.FixLanguage = False
        Me.dfIp6.Format = ""
        Me.dfIp6.HelpKeyword = Nothing
        Me.dfIp6.HelpNamespace = Nothing
        Me.dfIp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfIp6.HelpString = Nothing
        Me.dfIp6.Location = New System.Drawing.Point(559, 20)
        Me.dfIp6.Mark = False
        Me.dfIp6.Mask = ""
        Me.dfIp6.MaxValue = 0R
        Me.dfIp6.MinValue = 0R
        Me.dfIp6.Name = "dfIp6"
        Me.dfIp6.OldName = ""
        Me.dfIp6.PrimaryKey = False
        Me.dfIp6.PrimaryKeyIndex = 0
        Me.dfIp6.ReadOnly = True
        Me.dfIp6.ReadOnlyField = True
        Me.dfIp6.ReducedEditable = False
        Me.dfIp6.ShowHelp = False
        Me.dfIp6.Size = New System.Drawing.Size(277, 20)
        Me.dfIp6.SubMask = ""
        Me.dfIp6.TabIndex = 7
        Me.dfIp6.TabStop = False
        Me.dfIp6.TextOnlyEditable = False
        Me.dfIp6.ToolTipText = ""
        Me.dfIp6.Valence = 0
        Me.dfIp6.Value = ""
        '
        'dfIp4
        '
        Me.dfIp4.AutoTime = False
        Me.dfIp4.BackColor = System.Drawing.SystemColors.Control
        Me.dfIp4.Code = Nothing
        Me.dfIp4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfIp4.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfIp4.Editable = False
        Me.dfIp4.ErrorProvider = True
        Me.dfIp4.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfIp4.FitToGrid = False
        Me.dfIp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfIp4.FixLanguage = False
        Me.dfIp4.Format = ""
        Me.dfIp4.HelpKeyword = Nothing
        Me.dfIp4.HelpNamespace = Nothing
        Me.dfIp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfIp4.HelpString = Nothing
        Me.dfIp4.Location = New System.Drawing.Point(392, 20)
        Me.dfIp4.Mark = False
        Me.dfIp4.Mask = ""
        Me.dfIp4.MaxValue = 0R
        Me.dfIp4.MinValue = 0R
        Me.dfIp4.Name = "dfIp4"
        Me.dfIp4.OldName = ""
        Me.dfIp4.PrimaryKey = False
        Me.dfIp4.PrimaryKeyIndex = 0
        Me.dfIp4.ReadOnly = True
        Me.dfIp4.ReadOnlyField = True
        Me.dfIp4.ReducedEditable = False
        Me.dfIp4.ShowHelp = False
        Me.dfIp4.Size = New System.Drawing.Size(92, 20)
        Me.dfIp4.SubMask = ""
        Me.dfIp4.TabIndex = 5
        Me.dfIp4.TabStop = False
        Me.dfIp4.TextOnlyEditable = False
        Me.dfIp4.ToolTipText = ""
        Me.dfIp4.Valence = 0
        Me.dfIp4.Value = ""
        '
        'lbIP
        '
        Me.lbIP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbIP.Editable = False
        Me.lbIP.FitToGrid = False
        Me.lbIP.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbIP.FixLanguage = False
        Me.lbIP.Glass = False
        Me.lbIP.Heading = False
        Me.lbIP.HelpKeyword = Nothing
        Me.lbIP.HelpNamespace = Nothing
        Me.lbIP.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbIP.HelpString = Nothing
        Me.lbIP.Location = New System.Drawing.Point(342, 22)
        Me.lbIP.Mark = False
        Me.lbIP.Name = "lbIP"
        Me.lbIP.ReducedEditable = False
        Me.lbIP.ShowHelp = False
        Me.lbIP.Size = New System.Drawing.Size(40, 16)
        Me.lbIP.TabIndex = 4
        Me.lbIP.Text = "IP v4"
        Me.lbIP.TextOnlyEditable = False
        '
        'cbInternet
        '
        Me.cbInternet.AutoCheck = False
        Me.cbInternet.AutoSize = True
        Me.cbInternet.Code = Nothing
        Me.cbInternet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbInternet.Editable = False
        Me.cbInternet.FitToGrid = False
        Me.cbInternet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbInternet.FixLanguage = False
        Me.cbInternet.Glass = False
        Me.cbInternet.HelpKeyword = Nothing
        Me.cbInternet.HelpNamespace = Nothing
        Me.cbInternet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbInternet.HelpString = Nothing
        Me.cbInternet.Location = New System.Drawing.Point(76, 23)
        Me.cbInternet.Mark = False
        Me.cbInternet.Name = "cbInternet"
        Me.cbInternet.OldName = ""
        Me.cbInternet.ReducedEditable = False
        Me.cbInternet.ShowHelp = False
        Me.cbInternet.Size = New System.Drawing.Size(15, 14)
        Me.cbInternet.TabIndex = 1
        Me.cbInternet.TextOnlyEditable = False
        Me.cbInternet.ToolTipText = ""
        Me.cbInternet.UseVisualStyleBackColor = True
        '
        'dfInternetConnectionType
        '
        Me.dfInternetConnectionType.AutoTime = False
        Me.dfInternetConnectionType.BackColor = System.Drawing.SystemColors.Control
        Me.dfInternetConnectionType.Code = Nothing
        Me.dfInternetConnectionType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfInternetConnectionType.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfInternetConnectionType.Editable = False
        Me.dfInternetConnectionType.ErrorProvider = True
        Me.dfInternetConnectionType.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfInternetConnectionType.FitToGrid = False
        Me.dfInternetConnectionType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfInternetConnectionType.FixLanguage = False
        Me.dfInternetConnectionType.Format = ""
        Me.dfInternetConnectionType.HelpKeyword = Nothing
        Me.dfInternetConnectionType.HelpNamespace = Nothing
        Me.dfInternetConnectionType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfInternetConnectionType.HelpString = Nothing
        Me.dfInternetConnectionType.Location = New System.Drawing.Point(202, 20)
        Me.dfInternetConnectionType.Mark = False
        Me.dfInternetConnectionType.Mask = ""
        Me.dfInternetConnectionType.MaxValue = 0R
        Me.dfInternetConnectionType.MinValue = 0R
        Me.dfInternetConnectionType.Name = "dfInternetConnectionType"
        Me.dfInternetConnectionType.OldName = ""
        Me.dfInternetConnectionType.PrimaryKey = False
        Me.dfInternetConnectionType.PrimaryKeyIndex = 0
        Me.dfInternetConnectionType.ReadOnly = True
        Me.dfInternetConnectionType.ReadOnlyField = True
        Me.dfInternetConnectionType.ReducedEditable = False
        Me.dfInternetConnectionType.ShowHelp = False
        Me.dfInternetConnectionType.Size = New System.Drawing.Size(129, 20)
        Me.dfInternetConnectionType.SubMask = ""
        Me.dfInternetConnectionType.TabIndex = 3
        Me.dfInternetConnectionType.TabStop = False
        Me.dfInternetConnectionType.TextOnlyEditable = False
        Me.dfInternetConnectionType.ToolTipText = ""
        Me.dfInternetConnectionType.Valence = 0
        Me.dfInternetConnectionType.Value = ""
        '
        'lbInternetConnetionTyp
        '
        Me.lbInternetConnetionTyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbInternetConnetionTyp.Editable = False
        Me.lbInternetConnetionTyp.FitToGrid = False
        Me.lbInternetConnetionTyp.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbInternetConnetionTyp.FixLanguage = False
        Me.lbInternetConnetionTyp.Glass = False
        Me.lbInternetConnetionTyp.Heading = False
        Me.lbInternetConnetionTyp.HelpKeyword = Nothing
        Me.lbInternetConnetionTyp.HelpNamespace = Nothing
        Me.lbInternetConnetionTyp.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbInternetConnetionTyp.HelpString = Nothing
        Me.lbInternetConnetionTyp.Location = New System.Drawing.Point(108, 22)
        Me.lbInternetConnetionTyp.Mark = False
        Me.lbInternetConnetionTyp.Name = "lbInternetConnetionTyp"
        Me.lbInternetConnetionTyp.ReducedEditable = False
        Me.lbInternetConnetionTyp.ShowHelp = False
        Me.lbInternetConnetionTyp.Size = New System.Drawing.Size(88, 16)
        Me.lbInternetConnetionTyp.TabIndex = 2
        Me.lbInternetConnetionTyp.Text = "Verbindungstyp"
        Me.lbInternetConnetionTyp.TextOnlyEditable = False
        '
        'lbInternet
        '
        Me.lbInternet.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbInternet.Editable = False
        Me.lbInternet.FitToGrid = False
        Me.lbInternet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbInternet.FixLanguage = False
        Me.lbInternet.Glass = False
        Me.lbInternet.Heading = False
        Me.lbInternet.HelpKeyword = Nothing
        Me.lbInternet.HelpNamespace = Nothing
        Me.lbInternet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbInternet.HelpString = Nothing
        Me.lbInternet.Location = New System.Drawing.Point(8, 22)
        Me.lbInternet.Mark = False
        Me.lbInternet.Name = "lbInternet"
        Me.lbInternet.ReducedEditable = False
        Me.lbInternet.ShowHelp = False
        Me.lbInternet.Size = New System.Drawing.Size(62, 16)
        Me.lbInternet.TabIndex = 0
        Me.lbInternet.Text = "Verbunden"
        Me.lbInternet.TextOnlyEditable = False
        '
        'tpPrinter
        '
        Me.tpPrinter.Controls.Add(Me.frPrinterPaperSetting)
        Me.tpPrinter.Controls.Add(Me.frPrintOptions)
        Me.tpPrinter.Controls.Add(Me.frPrinterStat)
        Me.tpPrinter.Controls.Add(Me.frPrinter)
        Me.tpPrinter.Location = New System.Drawing.Point(4, 22)
        Me.tpPrinter.Name = "tpPrinter"
        Me.tpPrinter.Size = New System.Drawing.Size(849, 447)
        Me.tpPrinter.TabIndex = 5
        Me.tpPrinter.Text = "Drucker"
        Me.tpPrinter.UseVisualStyleBackColor = True
        '
        'frPrinterPaperSetting
        '
        Me.frPrinterPaperSetting.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPrinterPaperSetting.Controls.Add(Me.panPrinterSettingsColor)
        Me.frPrinterPaperSetting.Controls.Add(Me.panPrinterSettingsDublex)
        Me.frPrinterPaperSetting.Controls.Add(Me.frPrinterSettingsPaper)
        Me.frPrinterPaperSetting.Controls.Add(Me.frPrinterSettingsMargins)
        Me.frPrinterPaperSetting.Controls.Add(Me.frPrinterSettingsLandscape)
        Me.frPrinterPaperSetting.Controls.Add(Me.dfPrinterSettingsResolution)
        Me.frPrinterPaperSetting.Controls.Add(Me.lbPrinterSettingsResolution)
        Me.frPrinterPaperSetting.Controls.Add(Me.lbPrinterSettingsColor)
        Me.frPrinterPaperSetting.Controls.Add(Me.lbPrinterSettingsDublex)
        Me.frPrinterPaperSetting.Cursor = System.Windows.Forms.Cursors.Default
        Me.frPrinterPaperSetting.Editable = False
        Me.frPrinterPaperSetting.FitToGrid = False
        Me.frPrinterPaperSetting.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrinterPaperSetting.FixLanguage = False
        Me.frPrinterPaperSetting.Glass = False
        Me.frPrinterPaperSetting.Location = New System.Drawing.Point(6, 291)
        Me.frPrinterPaperSetting.Mark = False
        Me.frPrinterPaperSetting.Name = "frPrinterPaperSetting"
        Me.frPrinterPaperSetting.ReducedEditable = False
        Me.frPrinterPaperSetting.Root = False
        Me.frPrinterPaperSetting.Size = New System.Drawing.Size(840, 149)
        Me.frPrinterPaperSetting.TabIndex = 3
        Me.frPrinterPaperSetting.TabStop = False
        Me.frPrinterPaperSetting.Text = "Seiteneinstellungen"
        Me.frPrinterPaperSetting.TextOnlyEditable = False
        Me.frPrinterPaperSetting.TranslateDeleteQuestion = ""
        '
        'panPrinterSettingsColor
        '
        Me.panPrinterSettingsColor.Controls.Add(Me.rbPrinterSettingsColorNo)
        Me.panPrinterSettingsColor.Controls.Add(Me.rbPrinterSettingsColorYes)
        Me.panPrinterSettingsColor.Location = New System.Drawing.Point(294, 16)
        Me.panPrinterSettingsColor.Name = "panPrinterSettingsColor"
        Me.panPrinterSettingsColor.Size = New System.Drawing.Size(105, 28)
        Me.panPrinterSettingsColor.TabIndex = 3
        '
        'rbPrinterSettingsColorNo
        '
        Me.rbPrinterSettingsColorNo.AutoCheck = False
        Me.rbPrinterSettingsColorNo.AutoSize = True
        Me.rbPrinterSettingsColorNo.Checked = True
        Me.rbPrinterSettingsColorNo.Code = Nothing
        Me.rbPrinterSettingsColorNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrinterSettingsColorNo.Editable = False
        Me.rbPrinterSettingsColorNo.FitToGrid = False
        Me.rbPrinterSettingsColorNo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterSettingsColorNo.FixLanguage = False
        Me.rbPrinterSettingsColorNo.Glass = False
        Me.rbPrinterSettingsColorNo.GroupName = Nothing
        Me.rbPrinterSettingsColorNo.HelpKeyword = Nothing
        Me.rbPrinterSettingsColorNo.HelpNamespace = Nothing
        Me.rbPrinterSettingsColorNo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterSettingsColorNo.HelpString = Nothing
        Me.rbPrinterSettingsColorNo.Location = New System.Drawing.Point(55, 5)
        Me.rbPrinterSettingsColorNo.Mark = False
        Me.rbPrinterSettingsColorNo.Name = "rbPrinterSettingsColorNo"
        Me.rbPrinterSettingsColorNo.OldName = ""
        Me.rbPrinterSettingsColorNo.ReducedEditable = False
        Me.rbPrinterSettingsColorNo.ShowHelp = False
        Me.rbPrinterSettingsColorNo.Size = New System.Drawing.Size(45, 17)
        Me.rbPrinterSettingsColorNo.TabIndex = 1
        Me.rbPrinterSettingsColorNo.TabStop = True
        Me.rbPrinterSettingsColorNo.Text = "nein"
        Me.rbPrinterSettingsColorNo.TextOnlyEditable = False
        Me.rbPrinterSettingsColorNo.ToolTipText = ""
        Me.rbPrinterSettingsColorNo.UseVisualStyleBackColor = True
        Me.rbPrinterSettingsColorNo.Valence = 0
        '
        'rbPrinterSettingsColorYes
        '
        Me.rbPrinterSettingsColorYes.AutoCheck = False
        Me.rbPrinterSettingsColorYes.AutoSize = True
        Me.rbPrinterSettingsColorYes.Code = Nothing
        Me.rbPrinterSettingsColorYes.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrinterSettingsColorYes.Editable = False
        Me.rbPrinterSettingsColorYes.FitToGrid = False
        Me.rbPrinterSettingsColorYes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterSettingsColorYes.FixLanguage = False
        Me.rbPrinterSettingsColorYes.Glass = False
        Me.rbPrinterSettingsColorYes.GroupName = Nothing
        Me.rbPrinterSettingsColorYes.HelpKeyword = Nothing
        Me.rbPrinterSettingsColorYes.HelpNamespace = Nothing
        Me.rbPrinterSettingsColorYes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterSettingsColorYes.HelpString = Nothing
        Me.rbPrinterSettingsColorYes.Location = New System.Drawing.Point(5, 5)
        Me.rbPrinterSettingsColorYes.Mark = False
        Me.rbPrinterSettingsColorYes.Name = "rbPrinterSettingsColorYes"
        Me.rbPrinterSettingsColorYes.OldName = ""
        Me.rbPrinterSettingsColorYes.ReducedEditable = False
        Me.rbPrinterSettingsColorYes.ShowHelp = False
        Me.rbPrinterSettingsColorYes.Size = New System.Drawing.Size(33, 17)
        Me.rbPrinterSettingsColorYes.TabIndex = 0
        Me.rbPrinterSettingsColorYes.TabStop = True
        Me.rbPrinterSettingsColorYes.Text = "ja"
        Me.rbPrinterSettingsColorYes.TextOnlyEditable = False
        Me.rbPrinterSettingsColorYes.ToolTipText = ""
        Me.rbPrinterSettingsColorYes.UseVisualStyleBackColor = True
        Me.rbPrinterSettingsColorYes.Valence = 0
        '
        'panPrinterSettingsDublex
        '
        Me.panPrinterSettingsDublex.Controls.Add(Me.rbPrinterSettingsDublexNo)
        Me.panPrinterSettingsDublex.Controls.Add(Me.rbPrinterSettingsDublexYes)
        Me.panPrinterSettingsDublex.Location = New System.Drawing.Point(108, 16)
        Me.panPrinterSettingsDublex.Name = "panPrinterSettingsDublex"
        Me.panPrinterSettingsDublex.Size = New System.Drawing.Size(105, 28)
        Me.panPrinterSettingsDublex.TabIndex = 1
        '
        'rbPrinterSettingsDublexNo
        '
        Me.rbPrinterSettingsDublexNo.AutoCheck = False
        Me.rbPrinterSettingsDublexNo.AutoSize = True
        Me.rbPrinterSettingsDublexNo.Checked = True
        Me.rbPrinterSettingsDublexNo.Code = Nothing
        Me.rbPrinterSettingsDublexNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrinterSettingsDublexNo.Editable = False
        Me.rbPrinterSettingsDublexNo.FitToGrid = False
        Me.rbPrinterSettingsDublexNo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterSettingsDublexNo.FixLanguage = False
        Me.rbPrinterSettingsDublexNo.Glass = False
        Me.rbPrinterSettingsDublexNo.GroupName = Nothing
        Me.rbPrinterSettingsDublexNo.HelpKeyword = Nothing
        Me.rbPrinterSettingsDublexNo.HelpNamespace = Nothing
        Me.rbPrinterSettingsDublexNo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterSettingsDublexNo.HelpString = Nothing
        Me.rbPrinterSettingsDublexNo.Location = New System.Drawing.Point(55, 5)
        Me.rbPrinterSettingsDublexNo.Mark = False
        Me.rbPrinterSettingsDublexNo.Name = "rbPrinterSettingsDublexNo"
        Me.rbPrinterSettingsDublexNo.OldName = ""
        Me.rbPrinterSettingsDublexNo.ReducedEditable = False
        Me.rbPrinterSettingsDublexNo.ShowHelp = False
        Me.rbPrinterSettingsDublexNo.Size = New System.Drawing.Size(45, 17)
        Me.rbPrinterSettingsDublexNo.TabIndex = 1
        Me.rbPrinterSettingsDublexNo.TabStop = True
        Me.rbPrinterSettingsDublexNo.Text = "nein"
        Me.rbPrinterSettingsDublexNo.TextOnlyEditable = False
        Me.rbPrinterSettingsDublexNo.ToolTipText = ""
        Me.rbPrinterSettingsDublexNo.UseVisualStyleBackColor = True
        Me.rbPrinterSettingsDublexNo.Valence = 0
        '
        'rbPrinterSettingsDublexYes
        '
        Me.rbPrinterSettingsDublexYes.AutoCheck = False
        Me.rbPrinterSettingsDublexYes.AutoSize = True
        Me.rbPrinterSettingsDublexYes.Code = Nothing
        Me.rbPrinterSettingsDublexYes.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrinterSettingsDublexYes.Editable = False
        Me.rbPrinterSettingsDublexYes.FitToGrid = False
        Me.rbPrinterSettingsDublexYes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterSettingsDublexYes.FixLanguage = False
        Me.rbPrinterSettingsDublexYes.Glass = False
        Me.rbPrinterSettingsDublexYes.GroupName = Nothing
        Me.rbPrinterSettingsDublexYes.HelpKeyword = Nothing
        Me.rbPrinterSettingsDublexYes.HelpNamespace = Nothing
        Me.rbPrinterSettingsDublexYes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterSettingsDublexYes.HelpString = Nothing
        Me.rbPrinterSettingsDublexYes.Location = New System.Drawing.Point(5, 5)
        Me.rbPrinterSettingsDublexYes.Mark = False
        Me.rbPrinterSettingsDublexYes.Name = "rbPrinterSettingsDublexYes"
        Me.rbPrinterSettingsDublexYes.OldName = ""
        Me.rbPrinterSettingsDublexYes.ReducedEditable = False
        Me.rbPrinterSettingsDublexYes.ShowHelp = False
        Me.rbPrinterSettingsDublexYes.Size = New System.Drawing.Size(33, 17)
        Me.rbPrinterSettingsDublexYes.TabIndex = 0
        Me.rbPrinterSettingsDublexYes.TabStop = True
        Me.rbPrinterSettingsDublexYes.Text = "ja"
        Me.rbPrinterSettingsDublexYes.TextOnlyEditable = False
        Me.rbPrinterSettingsDublexYes.ToolTipText = ""
        Me.rbPrinterSettingsDublexYes.UseVisualStyleBackColor = True
        Me.rbPrinterSettingsDublexYes.Valence = 0
        '
        'frPrinterSettingsPaper
        '
        Me.frPrinterSettingsPaper.Controls.Add(Me.dfPrinterSettingsPaperSizes)
        Me.frPrinterSettingsPaper.Controls.Add(Me.lbPrinterSettingsPaperSizes)
        Me.frPrinterSettingsPaper.Controls.Add(Me.lbPrinterSettingsPaperSource)
        Me.frPrinterSettingsPaper.Controls.Add(Me.dfPrinterSettingsPaperSource)
        Me.frPrinterSettingsPaper.Cursor = System.Windows.Forms.Cursors.Default
        Me.frPrinterSettingsPaper.Editable = False
        Me.frPrinterSettingsPaper.FitToGrid = False
        Me.frPrinterSettingsPaper.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrinterSettingsPaper.FixLanguage = False
        Me.frPrinterSettingsPaper.Glass = False
        Me.frPrinterSettingsPaper.Location = New System.Drawing.Point(6, 53)
        Me.frPrinterSettingsPaper.Mark = False
        Me.frPrinterSettingsPaper.Name = "frPrinterSettingsPaper"
        Me.frPrinterSettingsPaper.ReducedEditable = False
        Me.frPrinterSettingsPaper.Root = False
        Me.frPrinterSettingsPaper.Size = New System.Drawing.Size(382, 81)
        Me.frPrinterSettingsPaper.TabIndex = 6
        Me.frPrinterSettingsPaper.TabStop = False
        Me.frPrinterSettingsPaper.Text = "Papier"
        Me.frPrinterSettingsPaper.TextOnlyEditable = False
        Me.frPrinterSettingsPaper.TranslateDeleteQuestion = ""
        '
        'dfPrinterSettingsPaperSizes
        '
        Me.dfPrinterSettingsPaperSizes.AutoTime = False
        Me.dfPrinterSettingsPaperSizes.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsPaperSizes.Code = Nothing
        Me.dfPrinterSettingsPaperSizes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsPaperSizes.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterSettingsPaperSizes.Editable = False
        Me.dfPrinterSettingsPaperSizes.ErrorProvider = True
        Me.dfPrinterSettingsPaperSizes.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterSettingsPaperSizes.FitToGrid = False
        Me.dfPrinterSettingsPaperSizes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsPaperSizes.FixLanguage = False
        Me.dfPrinterSettingsPaperSizes.Format = ""
        Me.dfPrinterSettingsPaperSizes.HelpKeyword = Nothing
        Me.dfPrinterSettingsPaperSizes.HelpNamespace = Nothing
        Me.dfPrinterSettingsPaperSizes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsPaperSizes.HelpString = Nothing
        Me.dfPrinterSettingsPaperSizes.Location = New System.Drawing.Point(122, 19)
        Me.dfPrinterSettingsPaperSizes.Mark = False
        Me.dfPrinterSettingsPaperSizes.Mask = ""
        Me.dfPrinterSettingsPaperSizes.MaxValue = 0R
        Me.dfPrinterSettingsPaperSizes.MinValue = 0R
        Me.dfPrinterSettingsPaperSizes.Name = "dfPrinterSettingsPaperSizes"
        Me.dfPrinterSettingsPaperSizes.OldName = ""
        Me.dfPrinterSettingsPaperSizes.PrimaryKey = False
        Me.dfPrinterSettingsPaperSizes.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsPaperSizes.ReadOnly = True
        Me.dfPrinterSettingsPaperSizes.ReadOnlyField = True
        Me.dfPrinterSettingsPaperSizes.ReducedEditable = False
        Me.dfPrinterSettingsPaperSizes.ShowHelp = False
        Me.dfPrinterSettingsPaperSizes.Size = New System.Drawing.Size(233, 20)
        Me.dfPrinterSettingsPaperSizes.SubMask = ""
        Me.dfPrinterSettingsPaperSizes.TabIndex = 1
        Me.dfPrinterSettingsPaperSizes.TabStop = False
        Me.dfPrinterSettingsPaperSizes.TextOnlyEditable = False
        Me.dfPrinterSettingsPaperSizes.ToolTipText = ""
        Me.dfPrinterSettingsPaperSizes.Valence = 0
        Me.dfPrinterSettingsPaperSizes.Value = ""
        '
        'lbPrinterSettingsPaperSizes
        '
        Me.lbPrinterSettingsPaperSizes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterSettingsPaperSizes.Editable = False
        Me.lbPrinterSettingsPaperSizes.FitToGrid = False
        Me.lbPrinterSettingsPaperSizes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsPaperSizes.FixLanguage = False
        Me.lbPrinterSettingsPaperSizes.Glass = False
        Me.lbPrinterSettingsPaperSizes.Heading = False
        Me.lbPrinterSettingsPaperSizes.HelpKeyword = Nothing
        Me.lbPrinterSettingsPaperSizes.HelpNamespace = Nothing
        Me.lbPrinterSettingsPaperSizes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsPaperSizes.HelpString = Nothing
        Me.lbPrinterSettingsPaperSizes.Location = New System.Drawing.Point(7, 19)
        Me.lbPrinterSettingsPaperSizes.Mark = False
        Me.lbPrinterSettingsPaperSizes.Name = "lbPrinterSettingsPaperSizes"
        Me.lbPrinterSettingsPaperSizes.ReducedEditable = False
        Me.lbPrinterSettingsPaperSizes.ShowHelp = False
        Me.lbPrinterSettingsPaperSizes.Size = New System.Drawing.Size(119, 16)
        Me.lbPrinterSettingsPaperSizes.TabIndex = 0
        Me.lbPrinterSettingsPaperSizes.Text = "Papierformat"
        Me.lbPrinterSettingsPaperSizes.TextOnlyEditable = False
        '
        'lbPrinterSettingsPaperSource
        '
        Me.lbPrinterSettingsPaperSource.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterSettingsPaperSource.Editable = False
        Me.lbPrinterSettingsPaperSource.FitToGrid = False
        Me.lbPrinterSettingsPaperSource.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsPaperSource.FixLanguage = False
        Me.lbPrinterSettingsPaperSource.Glass = False
        Me.lbPrinterSettingsPaperSource.Heading = False
        Me.lbPrinterSettingsPaperSource.HelpKeyword = Nothing
        Me.lbPrinterSettingsPaperSource.HelpNamespace = Nothing
        Me.lbPrinterSettingsPaperSource.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsPaperSource.HelpString = Nothing
        Me.lbPrinterSettingsPaperSource.Location = New System.Drawing.Point(7, 48)
        Me.lbPrinterSettingsPaperSource.Mark = False
        Me.lbPrinterSettingsPaperSource.Name = "lbPrinterSettingsPaperSource"
        Me.lbPrinterSettingsPaperSource.ReducedEditable = False
        Me.lbPrinterSettingsPaperSource.ShowHelp = False
        Me.lbPrinterSettingsPaperSource.Size = New System.Drawing.Size(93, 16)
        Me.lbPrinterSettingsPaperSource.TabIndex = 2
        Me.lbPrinterSettingsPaperSource.Text = "Papiereinzug"
        Me.lbPrinterSettingsPaperSource.TextOnlyEditable = False
        '
        'dfPrinterSettingsPaperSource
        '
        Me.dfPrinterSettingsPaperSource.AutoTime = False
        Me.dfPrinterSettingsPaperSource.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsPaperSource.Code = Nothing
        Me.dfPrinterSettingsPaperSource.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsPaperSource.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterSettingsPaperSource.Editable = False
        Me.dfPrinterSettingsPaperSource.ErrorProvider = True
        Me.dfPrinterSettingsPaperSource.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterSettingsPaperSource.FitToGrid = False
        Me.dfPrinterSettingsPaperSource.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsPaperSource.FixLanguage = False
        Me.dfPrinterSettingsPaperSource.Format = ""
        Me.dfPrinterSettingsPaperSource.HelpKeyword = Nothing
        Me.dfPrinterSettingsPaperSource.HelpNamespace = Nothing
        Me.dfPrinterSettingsPaperSource.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsPaperSource.HelpString = Nothing
        Me.dfPrinterSettingsPaperSource.Location = New System.Drawing.Point(122, 46)
        Me.dfPrinterSettingsPaperSource.Mark = False
        Me.dfPrinterSettingsPaperSource.Mask = ""
        Me.dfPrinterSettingsPaperSource.MaxValue = 0R
        Me.dfPrinterSettingsPaperSource.MinValue = 0R
        Me.dfPrinterSettingsPaperSource.Name = "dfPrinterSettingsPaperSource"
        Me.dfPrinterSettingsPaperSource.OldName = ""
        Me.dfPrinterSettingsPaperSource.PrimaryKey = False
        Me.dfPrinterSettingsPaperSource.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsPaperSource.ReadOnly = True
        Me.dfPrinterSettingsPaperSource.ReadOnlyField = True
        Me.dfPrinterSettingsPaperSource.ReducedEditable = False
        Me.dfPrinterSettingsPaperSource.ShowHelp = False
        Me.dfPrinterSettingsPaperSource.Size = New System.Drawing.Size(233, 20)
        Me.dfPrinterSettingsPaperSource.SubMask = ""
        Me.dfPrinterSettingsPaperSource.TabIndex = 3
        Me.dfPrinterSettingsPaperSource.TabStop = False
        Me.dfPrinterSettingsPaperSource.TextOnlyEditable = False
        Me.dfPrinterSettingsPaperSource.ToolTipText = ""
        Me.dfPrinterSettingsPaperSource.Valence = 0
        Me.dfPrinterSettingsPaperSource.Value = ""
        '
        'frPrinterSettingsMargins
        '
        Me.frPrinterSettingsMargins.Controls.Add(Me.dfPrinterSettingsMarginsRight)
        Me.frPrinterSettingsMargins.Controls.Add(Me.lbPrinterSettingsMarginsLeft)
        Me.frPrinterSettingsMargins.Controls.Add(Me.dfPrinterSettingsMarginsBottom)
        Me.frPrinterSettingsMargins.Controls.Add(Me.lbPrinterSettingsMarginsRight)
        Me.frPrinterSettingsMargins.Controls.Add(Me.lbPrinterSettingsMarginsTop)
        Me.frPrinterSettingsMargins.Controls.Add(Me.lbPrinterSettingsMarginsBottom)
        Me.frPrinterSettingsMargins.Controls.Add(Me.dfPrinterSettingsMarginsLeft)
        Me.frPrinterSettingsMargins.Controls.Add(Me.dfPrinterSettingsMarginsTop)
        Me.frPrinterSettingsMargins.Cursor = System.Windows.Forms.Cursors.Default
        Me.frPrinterSettingsMargins.Editable = False
        Me.frPrinterSettingsMargins.FitToGrid = False
        Me.frPrinterSettingsMargins.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrinterSettingsMargins.FixLanguage = False
        Me.frPrinterSettingsMargins.Glass = False
        Me.frPrinterSettingsMargins.Location = New System.Drawing.Point(531, 53)
        Me.frPrinterSettingsMargins.Mark = False
        Me.frPrinterSettingsMargins.Name = "frPrinterSettingsMargins"
        Me.frPrinterSettingsMargins.ReducedEditable = False
        Me.frPrinterSettingsMargins.Root = False
        Me.frPrinterSettingsMargins.Size = New System.Drawing.Size(302, 81)
        Me.frPrinterSettingsMargins.TabIndex = 8
        Me.frPrinterSettingsMargins.TabStop = False
        Me.frPrinterSettingsMargins.Text = "Ränder (mm)"
        Me.frPrinterSettingsMargins.TextOnlyEditable = False
        Me.frPrinterSettingsMargins.TranslateDeleteQuestion = ""
        '
        'dfPrinterSettingsMarginsRight
        '
        Me.dfPrinterSettingsMarginsRight.AutoTime = False
        Me.dfPrinterSettingsMarginsRight.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsMarginsRight.Code = Nothing
        Me.dfPrinterSettingsMarginsRight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsMarginsRight.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterSettingsMarginsRight.Editable = False
        Me.dfPrinterSettingsMarginsRight.ErrorProvider = True
        Me.dfPrinterSettingsMarginsRight.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterSettingsMarginsRight.FitToGrid = False
        Me.dfPrinterSettingsMarginsRight.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsMarginsRight.FixLanguage = False
        Me.dfPrinterSettingsMarginsRight.Format = ""
        Me.dfPrinterSettingsMarginsRight.HelpKeyword = Nothing
        Me.dfPrinterSettingsMarginsRight.HelpNamespace = Nothing
        Me.dfPrinterSettingsMarginsRight.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsMarginsRight.HelpString = Nothing
        Me.dfPrinterSettingsMarginsRight.Location = New System.Drawing.Point(214, 23)
        Me.dfPrinterSettingsMarginsRight.Mark = False
        Me.dfPrinterSettingsMarginsRight.Mask = ""
        Me.dfPrinterSettingsMarginsRight.MaxValue = 0R
        Me.dfPrinterSettingsMarginsRight.MinValue = 0R
        Me.dfPrinterSettingsMarginsRight.Name = "dfPrinterSettingsMarginsRight"
        Me.dfPrinterSettingsMarginsRight.OldName = ""
        Me.dfPrinterSettingsMarginsRight.PrimaryKey = False
        Me.dfPrinterSettingsMarginsRight.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsMarginsRight.ReadOnly = True
        Me.dfPrinterSettingsMarginsRight.ReadOnlyField = True
        Me.dfPrinterSettingsMarginsRight.ReducedEditable = False
        Me.dfPrinterSettingsMarginsRight.ShowHelp = False
        Me.dfPrinterSettingsMarginsRight.Size = New System.Drawing.Size(71, 20)
        Me.dfPrinterSettingsMarginsRight.SubMask = ""
        Me.dfPrinterSettingsMarginsRight.TabIndex = 3
        Me.dfPrinterSettingsMarginsRight.TabStop = False
        Me.dfPrinterSettingsMarginsRight.TextOnlyEditable = False
        Me.dfPrinterSettingsMarginsRight.ToolTipText = ""
        Me.dfPrinterSettingsMarginsRight.Valence = 0
        Me.dfPrinterSettingsMarginsRight.Value = ""
        '
        'lbPrinterSettingsMarginsLeft
        '
        Me.lbPrinterSettingsMarginsLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterSettingsMarginsLeft.Editable = False
        Me.lbPrinterSettingsMarginsLeft.FitToGrid = False
        Me.lbPrinterSettingsMarginsLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsMarginsLeft.FixLanguage = False
        Me.lbPrinterSettingsMarginsLeft.Glass = False
        Me.lbPrinterSettingsMarginsLeft.Heading = False
        Me.lbPrinterSettingsMarginsLeft.HelpKeyword = Nothing
        Me.lbPrinterSettingsMarginsLeft.HelpNamespace = Nothing
        Me.lbPrinterSettingsMarginsLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsMarginsLeft.HelpString = Nothing
        Me.lbPrinterSettingsMarginsLeft.Location = New System.Drawing.Point(20, 24)
        Me.lbPrinterSettingsMarginsLeft.Mark = False
        Me.lbPrinterSettingsMarginsLeft.Name = "lbPrinterSettingsMarginsLeft"
        Me.lbPrinterSettingsMarginsLeft.ReducedEditable = False
        Me.lbPrinterSettingsMarginsLeft.ShowHelp = False
        Me.lbPrinterSettingsMarginsLeft.Size = New System.Drawing.Size(38, 16)
        Me.lbPrinterSettingsMarginsLeft.TabIndex = 0
        Me.lbPrinterSettingsMarginsLeft.Text = "Links"
        Me.lbPrinterSettingsMarginsLeft.TextOnlyEditable = False
        '
        'dfPrinterSettingsMarginsBottom
        '
        Me.dfPrinterSettingsMarginsBottom.AutoTime = False
        Me.dfPrinterSettingsMarginsBottom.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsMarginsBottom.Code = Nothing
        Me.dfPrinterSettingsMarginsBottom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsMarginsBottom.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterSettingsMarginsBottom.Editable = False
        Me.dfPrinterSettingsMarginsBottom.ErrorProvider = True
        Me.dfPrinterSettingsMarginsBottom.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterSettingsMarginsBottom.FitToGrid = False
        Me.dfPrinterSettingsMarginsBottom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsMarginsBottom.FixLanguage = False
        Me.dfPrinterSettingsMarginsBottom.Format = ""
        Me.dfPrinterSettingsMarginsBottom.HelpKeyword = Nothing
        Me.dfPrinterSettingsMarginsBottom.HelpNamespace = Nothing
        Me.dfPrinterSettingsMarginsBottom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsMarginsBottom.HelpString = Nothing
        Me.dfPrinterSettingsMarginsBottom.Location = New System.Drawing.Point(214, 49)
        Me.dfPrinterSettingsMarginsBottom.Mark = False
        Me.dfPrinterSettingsMarginsBottom.Mask = ""
        Me.dfPrinterSettingsMarginsBottom.MaxValue = 0R
        Me.dfPrinterSettingsMarginsBottom.MinValue = 0R
        Me.dfPrinterSettingsMarginsBottom.Name = "dfPrinterSettingsMarginsBottom"
        Me.dfPrinterSettingsMarginsBottom.OldName = ""
        Me.dfPrinterSettingsMarginsBottom.PrimaryKey = False
        Me.dfPrinterSettingsMarginsBottom.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsMarginsBottom.ReadOnly = True
        Me.dfPrinterSettingsMarginsBottom.ReadOnlyField = True
        Me.dfPrinterSettingsMarginsBottom.ReducedEditable = False
        Me.dfPrinterSettingsMarginsBottom.ShowHelp = False
        Me.dfPrinterSettingsMarginsBottom.Size = New System.Drawing.Size(71, 20)
        Me.dfPrinterSettingsMarginsBottom.SubMask = ""
        Me.dfPrinterSettingsMarginsBottom.TabIndex = 7
        Me.dfPrinterSettingsMarginsBottom.TabStop = False
        Me.dfPrinterSettingsMarginsBottom.TextOnlyEditable = False
        Me.dfPrinterSettingsMarginsBottom.ToolTipText = ""
        Me.dfPrinterSettingsMarginsBottom.Valence = 0
        Me.dfPrinterSettingsMarginsBottom.Value = ""
        '
        'lbPrinterSettingsMarginsRight
        '
        Me.lbPrinterSettingsMarginsRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterSettingsMarginsRight.Editable = False
        Me.lbPrinterSettingsMarginsRight.FitToGrid = False
        Me.lbPrinterSettingsMarginsRight.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsMarginsRight.FixLanguage = False
        Me.lbPrinterSettingsMarginsRight.Glass = False
        Me.lbPrinterSettingsMarginsRight.Heading = False
        Me.lbPrinterSettingsMarginsRight.HelpKeyword = Nothing
        Me.lbPrinterSettingsMarginsRight.HelpNamespace = Nothing
        Me.lbPrinterSettingsMarginsRight.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsMarginsRight.HelpString = Nothing
        Me.lbPrinterSettingsMarginsRight.Location = New System.Drawing.Point(162, 24)
        Me.lbPrinterSettingsMarginsRight.Mark = False
        Me.lbPrinterSettingsMarginsRight.Name = "lbPrinterSettingsMarginsRight"
        Me.lbPrinterSettingsMarginsRight.ReducedEditable = False
        Me.lbPrinterSettingsMarginsRight.ShowHelp = False
        Me.lbPrinterSettingsMarginsRight.Size = New System.Drawing.Size(46, 16)
        Me.lbPrinterSettingsMarginsRight.TabIndex = 2
        Me.lbPrinterSettingsMarginsRight.Text = "Rechts"
        Me.lbPrinterSettingsMarginsRight.TextOnlyEditable = False
        '
        'lbPrinterSettingsMarginsTop
        '
        Me.lbPrinterSettingsMarginsTop.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterSettingsMarginsTop.Editable = False
        Me.lbPrinterSettingsMarginsTop.FitToGrid = False
        Me.lbPrinterSettingsMarginsTop.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsMarginsTop.FixLanguage = False
        Me.lbPrinterSettingsMarginsTop.Glass = False
        Me.lbPrinterSettingsMarginsTop.Heading = False
        Me.lbPrinterSettingsMarginsTop.HelpKeyword = Nothing
        Me.lbPrinterSettingsMarginsTop.HelpNamespace = Nothing
        Me.lbPrinterSettingsMarginsTop.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsMarginsTop.HelpString = Nothing
        Me.lbPrinterSettingsMarginsTop.Location = New System.Drawing.Point(20, 50)
        Me.lbPrinterSettingsMarginsTop.Mark = False
        Me.lbPrinterSettingsMarginsTop.Name = "lbPrinterSettingsMarginsTop"
        Me.lbPrinterSettingsMarginsTop.ReducedEditable = False
        Me.lbPrinterSettingsMarginsTop.ShowHelp = False
        Me.lbPrinterSettingsMarginsTop.Size = New System.Drawing.Size(38, 16)
        Me.lbPrinterSettingsMarginsTop.TabIndex = 4
        Me.lbPrinterSettingsMarginsTop.Text = "Oben"
        Me.lbPrinterSettingsMarginsTop.TextOnlyEditable = False
        '
        'lbPrinterSettingsMarginsBottom
        '
        Me.lbPrinterSettingsMarginsBottom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterSettingsMarginsBottom.Editable = False
        Me.lbPrinterSettingsMarginsBottom.FitToGrid = False
        Me.lbPrinterSettingsMarginsBottom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsMarginsBottom.FixLanguage = False
        Me.lbPrinterSettingsMarginsBottom.Glass = False
        Me.lbPrinterSettingsMarginsBottom.Heading = False
        Me.lbPrinterSettingsMarginsBottom.HelpKeyword = Nothing
        Me.lbPrinterSettingsMarginsBottom.HelpNamespace = Nothing
        Me.lbPrinterSettingsMarginsBottom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsMarginsBottom.HelpString = Nothing
        Me.lbPrinterSettingsMarginsBottom.Location = New System.Drawing.Point(162, 50)
        Me.lbPrinterSettingsMarginsBottom.Mark = False
        Me.lbPrinterSettingsMarginsBottom.Name = "lbPrinterSettingsMarginsBottom"
        Me.lbPrinterSettingsMarginsBottom.ReducedEditable = False
        Me.lbPrinterSettingsMarginsBottom.ShowHelp = False
        Me.lbPrinterSettingsMarginsBottom.Size = New System.Drawing.Size(46, 16)
        Me.lbPrinterSettingsMarginsBottom.TabIndex = 6
        Me.lbPrinterSettingsMarginsBottom.Text = "Unten"
        Me.lbPrinterSettingsMarginsBottom.TextOnlyEditable = False
        '
        'dfPrinterSettingsMarginsLeft
        '
        Me.dfPrinterSettingsMarginsLeft.AutoTime = False
        Me.dfPrinterSettingsMarginsLeft.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsMarginsLeft.Code = Nothing
        Me.dfPrinterSettingsMarginsLeft.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsMarginsLeft.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterSettingsMarginsLeft.Editable = False
        Me.dfPrinterSettingsMarginsLeft.ErrorProvider = True
        Me.dfPrinterSettingsMarginsLeft.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterSettingsMarginsLeft.FitToGrid = False
        Me.dfPrinterSettingsMarginsLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsMarginsLeft.FixLanguage = False
        Me.dfPrinterSettingsMarginsLeft.Format = ""
        Me.dfPrinterSettingsMarginsLeft.HelpKeyword = Nothing
        Me.dfPrinterSettingsMarginsLeft.HelpNamespace = Nothing
        Me.dfPrinterSettingsMarginsLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsMarginsLeft.HelpString = Nothing
        Me.dfPrinterSettingsMarginsLeft.Location = New System.Drawing.Point(72, 22)
        Me.dfPrinterSettingsMarginsLeft.Mark = False
        Me.dfPrinterSettingsMarginsLeft.Mask = ""
        Me.dfPrinterSettingsMarginsLeft.MaxValue = 0R
        Me.dfPrinterSettingsMarginsLeft.MinValue = 0R
        Me.dfPrinterSettingsMarginsLeft.Name = "dfPrinterSettingsMarginsLeft"
        Me.dfPrinterSettingsMarginsLeft.OldName = ""
        Me.dfPrinterSettingsMarginsLeft.PrimaryKey = False
        Me.dfPrinterSettingsMarginsLeft.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsMarginsLeft.ReadOnly = True
        Me.dfPrinterSettingsMarginsLeft.ReadOnlyField = True
        Me.dfPrinterSettingsMarginsLeft.ReducedEditable = False
        Me.dfPrinterSettingsMarginsLeft.ShowHelp = False
        Me.dfPrinterSettingsMarginsLeft.Size = New System.Drawing.Size(71, 20)
        Me.dfPrinterSettingsMarginsLeft.SubMask = ""
        Me.dfPrinterSettingsMarginsLeft.TabIndex = 1
        Me.dfPrinterSettingsMarginsLeft.TabStop = False
        Me.dfPrinterSettingsMarginsLeft.TextOnlyEditable = False
        Me.dfPrinterSettingsMarginsLeft.ToolTipText = ""
        Me.dfPrinterSettingsMarginsLeft.Valence = 0
        Me.dfPrinterSettingsMarginsLeft.Value = ""
        '
        'dfPrinterSettingsMarginsTop
        '
        Me.dfPrinterSettingsMarginsTop.AutoTime = False
        Me.dfPrinterSettingsMarginsTop.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsMarginsTop.Code = Nothing
        Me.dfPrinterSettingsMarginsTop.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsMarginsTop.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPrinterSettingsMarginsTop.Editable = False
        Me.dfPrinterSettingsMarginsTop.ErrorProvider = True
        Me.dfPrinterSettingsMarginsTop.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPrinterSettingsMarginsTop.FitToGrid = False
        Me.dfPrinterSettingsMarginsTop.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsMarginsTop.FixLanguage = False
        Me.dfPrinterSettingsMarginsTop.Format = ""
        Me.dfPrinterSettingsMarginsTop.HelpKeyword = Nothing
        Me.dfPrinterSettingsMarginsTop.HelpNamespace = Nothing
        Me.dfPrinterSettingsMarginsTop.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsMarginsTop.HelpString = Nothing
        Me.dfPrinterSettingsMarginsTop.Location = New System.Drawing.Point(72, 48)
        Me.dfPrinterSettingsMarginsTop.Mark = False
        Me.dfPrinterSettingsMarginsTop.Mask = ""
        Me.dfPrinterSettingsMarginsTop.MaxValue = 0R
        Me.dfPrinterSettingsMarginsTop.MinValue = 0R
        Me.dfPrinterSettingsMarginsTop.Name = "dfPrinterSettingsMarginsTop"
        Me.dfPrinterSettingsMarginsTop.OldName = ""
        Me.dfPrinterSettingsMarginsTop.PrimaryKey = False
        Me.dfPrinterSettingsMarginsTop.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsMarginsTop.ReadOnly = True
        Me.dfPrinterSettingsMarginsTop.ReadOnlyField = True
        Me.dfPrinterSettingsMarginsTop.ReducedEditable = False
        Me.dfPrinterSettingsMarginsTop.ShowHelp = False
        Me.dfPrinterSettingsMarginsTop.Size = New System.Drawing.Size(71, 20)
        Me.dfPrinterSettingsMarginsTop.SubMask = ""
        Me.dfPrinterSettingsMarginsTop.TabIndex = 5
        Me.dfPrinterSettingsMarginsTop.TabStop = False
        Me.dfPrinterSettingsMarginsTop.TextOnlyEditable = False
        Me.dfPrinterSettingsMarginsTop.ToolTipText = ""
        Me.dfPrinterSettingsMarginsTop.Valence = 0
        Me.dfPrinterSettingsMarginsTop.Value = ""
        '
        'frPrinterSettingsLandscape
        '
        Me.frPrinterSettingsLandscape.Controls.Add(Me.rbPrinterSettingsLandscape1)
        Me.frPrinterSettingsLandscape.Controls.Add(Me.rbPrinterSettingsLandscape2)
        Me.frPrinterSettingsLandscape.Cursor = System.Windows.Forms.Cursors.Default
        Me.frPrinterSettingsLandscape.Editable = False
        Me.frPrinterSettingsLandscape.FitToGrid = False
        Me.frPrinterSettingsLandscape.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrinterSettingsLandscape.FixLanguage = False
        Me.frPrinterSettingsLandscape.Glass = False
        Me.frPrinterSettingsLandscape.Location = New System.Drawing.Point(394, 53)
        Me.frPrinterSettingsLandscape.Mark = False
        Me.frPrinterSettingsLandscape.Name = "frPrinterSettingsLandscape"
        Me.frPrinterSettingsLandscape.ReducedEditable = False
        Me.frPrinterSettingsLandscape.Root = False
        Me.frPrinterSettingsLandscape.Size = New System.Drawing.Size(131, 81)
        Me.frPrinterSettingsLandscape.TabIndex = 7
        Me.frPrinterSettingsLandscape.TabStop = False
        Me.frPrinterSettingsLandscape.Text = "Ausrichtung"
        Me.frPrinterSettingsLandscape.TextOnlyEditable = False
        Me.frPrinterSettingsLandscape.TranslateDeleteQuestion = ""
        '
        'rbPrinterSettingsLandscape1
        '
        Me.rbPrinterSettingsLandscape1.AutoCheck = False
        Me.rbPrinterSettingsLandscape1.AutoSize = True
        Me.rbPrinterSettingsLandscape1.Checked = True
        Me.rbPrinterSettingsLandscape1.Code = Nothing
        Me.rbPrinterSettingsLandscape1.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrinterSettingsLandscape1.Editable = False
        Me.rbPrinterSettingsLandscape1.FitToGrid = False
        Me.rbPrinterSettingsLandscape1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterSettingsLandscape1.FixLanguage = False
        Me.rbPrinterSettingsLandscape1.Glass = False
        Me.rbPrinterSettingsLandscape1.GroupName = Nothing
        Me.rbPrinterSettingsLandscape1.HelpKeyword = Nothing
        Me.rbPrinterSettingsLandscape1.HelpNamespace = Nothing
        Me.rbPrinterSettingsLandscape1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterSettingsLandscape1.HelpString = Nothing
        Me.rbPrinterSettingsLandscape1.Location = New System.Drawing.Point(19, 24)
        Me.rbPrinterSettingsLandscape1.Mark = False
        Me.rbPrinterSettingsLandscape1.Name = "rbPrinterSettingsLandscape1"
        Me.rbPrinterSettingsLandscape1.OldName = ""
        Me.rbPrinterSettingsLandscape1.ReducedEditable = False
        Me.rbPrinterSettingsLandscape1.ShowHelp = False
        Me.rbPrinterSettingsLandscape1.Size = New System.Drawing.Size(80, 17)
        Me.rbPrinterSettingsLandscape1.TabIndex = 0
        Me.rbPrinterSettingsLandscape1.TabStop = True
        Me.rbPrinterSettingsLandscape1.Text = "Hochformat"
        Me.rbPrinterSettingsLandscape1.TextOnlyEditable = False
        Me.rbPrinterSettingsLandscape1.ToolTipText = ""
        Me.rbPrinterSettingsLandscape1.UseVisualStyleBackColor = True
        Me.rbPrinterSettingsLandscape1.Valence = 0
        '
        'rbPrinterSettingsLandscape2
        '
        Me.rbPrinterSettingsLandscape2.AutoCheck = False
        Me.rbPrinterSettingsLandscape2.AutoSize = True
        Me.rbPrinterSettingsLandscape2.Code = Nothing
        Me.rbPrinterSettingsLandscape2.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrinterSettingsLandscape2.Editable = False
        Me.rbPrinterSettingsLandscape2.FitToGrid = False
        Me.rbPrinterSettingsLandscape2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterSettingsLandscape2.FixLanguage = False
        Me.rbPrinterSettingsLandscape2.Glass = False
        Me.rbPrinterSettingsLandscape2.GroupName = Nothing
        Me.rbPrinterSettingsLandscape2.HelpKeyword = Nothing
        Me.rbPrinterSettingsLandscape2.HelpNamespace = Nothing
        Me.rbPrinterSettingsLandscape2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterSettingsLandscape2.HelpString = Nothing
        Me.rbPrinterSettingsLandscape2.Location = New System.Drawing.Point(19, 50)
        Me.rbPrinterSettingsLandscape2.Mark = False
        Me.rbPrinterSettingsLandscape2.Name = "rbPrinterSettingsLandscape2"
        Me.rbPrinterSettingsLandscape2.OldName = ""
        Me.rbPrinterSettingsLandscape2.ReducedEditable = False
        Me.rbPrinterSettingsLandscape2.ShowHelp = False
        Me.rbPrinterSettingsLandscape2.Size = New System.Drawing.Size(77, 17)
        Me.rbPrinterSettingsLandscape2.TabIndex = 1
        Me.rbPrinterSettingsLandscape2.Text = "Querformat"
        Me.rbPrinterSettingsLandscape2.TextOnlyEditable = False
        Me.rbPrinterSettingsLandscape2.ToolTipText = ""
    End Sub
End Class
