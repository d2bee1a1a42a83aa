Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Me.dfPrinterWorkOffline.Size = New System.Drawing.Size(49, 20)
        Me.dfPrinterWorkOffline.SubMask = ""
        Me.dfPrinterWorkOffline.TabIndex = 1
        Me.dfPrinterWorkOffline.TabStop = False
        Me.dfPrinterWorkOffline.TextOnlyEditable = False
        Me.dfPrinterWorkOffline.ToolTipText = ""
        Me.dfPrinterWorkOffline.Valence = 0
        Me.dfPrinterWorkOffline.Value = ""
        '
        'lbPrinterWorkOffline
        '
        Me.lbPrinterWorkOffline.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinterWorkOffline.Editable = False
        Me.lbPrinterWorkOffline.FitToGrid = False
        Me.lbPrinterWorkOffline.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterWorkOffline.FixLanguage = False
        Me.lbPrinterWorkOffline.Glass = False
        Me.lbPrinterWorkOffline.Heading = False
        Me.lbPrinterWorkOffline.HelpKeyword = Nothing
        Me.lbPrinterWorkOffline.HelpNamespace = Nothing
        Me.lbPrinterWorkOffline.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterWorkOffline.HelpString = Nothing
        Me.lbPrinterWorkOffline.Location = New System.Drawing.Point(6, 25)
        Me.lbPrinterWorkOffline.Mark = False
        Me.lbPrinterWorkOffline.Name = "lbPrinterWorkOffline"
        Me.lbPrinterWorkOffline.ReducedEditable = False
        Me.lbPrinterWorkOffline.ShowHelp = False
        Me.lbPrinterWorkOffline.Size = New System.Drawing.Size(121, 16)
        Me.lbPrinterWorkOffline.TabIndex = 0
        Me.lbPrinterWorkOffline.Text = "Eingeschaltet"
        Me.lbPrinterWorkOffline.TextOnlyEditable = False
        '
        'frPrinter
        '
        Me.frPrinter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPrinter.Controls.Add(Me.dfDefaultPrinter)
        Me.frPrinter.Controls.Add(Me.lbDefaultPrinter)
        Me.frPrinter.Controls.Add(Me.coPrinter)
        Me.frPrinter.Controls.Add(Me.lbPrinter)
        Me.frPrinter.Cursor = System.Windows.Forms.Cursors.Default
        Me.frPrinter.Editable = False
        Me.frPrinter.FitToGrid = False
        Me.frPrinter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrinter.FixLanguage = False
        Me.frPrinter.Glass = False
        Me.frPrinter.Location = New System.Drawing.Point(5, 6)
        Me.frPrinter.Mark = False
        Me.frPrinter.Name = "frPrinter"
        Me.frPrinter.ReducedEditable = False
        Me.frPrinter.Root = False
        Me.frPrinter.Size = New System.Drawing.Size(840, 61)
        Me.frPrinter.TabIndex = 0
        Me.frPrinter.TabStop = False
        Me.frPrinter.Text = "Drucker"
        Me.frPrinter.TextOnlyEditable = False
        Me.frPrinter.TranslateDeleteQuestion = ""
        '
        'dfDefaultPrinter
        '
        Me.dfDefaultPrinter.AutoTime = False
        Me.dfDefaultPrinter.BackColor = System.Drawing.SystemColors.Control
        Me.dfDefaultPrinter.Code = Nothing
        Me.dfDefaultPrinter.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDefaultPrinter.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDefaultPrinter.Editable = False
        Me.dfDefaultPrinter.ErrorProvider = True
        Me.dfDefaultPrinter.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDefaultPrinter.FitToGrid = False
        Me.dfDefaultPrinter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDefaultPrinter.FixLanguage = False
        Me.dfDefaultPrinter.Format = ""
        Me.dfDefaultPrinter.HelpKeyword = Nothing
        Me.dfDefaultPrinter.HelpNamespace = Nothing
        Me.dfDefaultPrinter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDefaultPrinter.HelpString = Nothing
        Me.dfDefaultPrinter.Location = New System.Drawing.Point(557, 19)
        Me.dfDefaultPrinter.Mark = False
        Me.dfDefaultPrinter.Mask = ""
        Me.dfDefaultPrinter.MaxValue = 0.0R
        Me.dfDefaultPrinter.MinValue = 0.0R
        Me.dfDefaultPrinter.Name = "dfDefaultPrinter"
        Me.dfDefaultPrinter.OldName = ""
        Me.dfDefaultPrinter.PrimaryKey = False
        Me.dfDefaultPrinter.PrimaryKeyIndex = 0
        Me.dfDefaultPrinter.ReadOnly = True
        Me.dfDefaultPrinter.ReadOnlyField = True
        Me.dfDefaultPrinter.ReducedEditable = False
        Me.dfDefaultPrinter.ShowHelp = False
        Me.dfDefaultPrinter.Size = New System.Drawing.Size(277, 20)
        Me.dfDefaultPrinter.SubMask = ""
        Me.dfDefaultPrinter.TabIndex = 3
        Me.dfDefaultPrinter.TabStop = False
        Me.dfDefaultPrinter.TextOnlyEditable = False
        Me.dfDefaultPrinter.ToolTipText = ""
        Me.dfDefaultPrinter.Valence = 0
        Me.dfDefaultPrinter.Value = ""
        '
        'lbDefaultPrinter
        '
        Me.lbDefaultPrinter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDefaultPrinter.Editable = False
        Me.lbDefaultPrinter.FitToGrid = False
        Me.lbDefaultPrinter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDefaultPrinter.FixLanguage = False
        Me.lbDefaultPrinter.Glass = False
        Me.lbDefaultPrinter.Heading = False
        Me.lbDefaultPrinter.HelpKeyword = Nothing
        Me.lbDefaultPrinter.HelpNamespace = Nothing
        Me.lbDefaultPrinter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDefaultPrinter.HelpString = Nothing
        Me.lbDefaultPrinter.Location = New System.Drawing.Point(428, 24)
        Me.lbDefaultPrinter.Mark = False
        Me.lbDefaultPrinter.Name = "lbDefaultPrinter"
        Me.lbDefaultPrinter.ReducedEditable = False
        Me.lbDefaultPrinter.ShowHelp = False
        Me.lbDefaultPrinter.Size = New System.Drawing.Size(123, 16)
        Me.lbDefaultPrinter.TabIndex = 2
        Me.lbDefaultPrinter.Text = "Standarddrucker"
        Me.lbDefaultPrinter.TextOnlyEditable = False
        '
        'coPrinter
        '
        Me.coPrinter.AutoCompleteInList = False
        Me.coPrinter.Code = Nothing
        Me.coPrinter.DropDownListAlternativeDrawMode = False
        Me.coPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coPrinter.Editable = False
        Me.coPrinter.FitToGrid = False
        Me.coPrinter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coPrinter.FixLanguage = False
        Me.coPrinter.HelpKeyword = Nothing
        Me.coPrinter.HelpNamespace = Nothing
        Me.coPrinter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coPrinter.HelpString = Nothing
        Me.coPrinter.LanguageBox = False
        Me.coPrinter.Location = New System.Drawing.Point(133, 19)
        Me.coPrinter.Mark = False
        Me.coPrinter.MaxDropDownItems = 15
        Me.coPrinter.Name = "coPrinter"
        Me.coPrinter.OldName = ""
        Me.coPrinter.PrimaryKey = False
        Me.coPrinter.PrimaryKeyIndex = 0
        Me.coPrinter.PrimayKeyList = False
        Me.coPrinter.PrimayKeyListEmptyEntry = False
        Me.coPrinter.ReadOnly = False
        Me.coPrinter.ReducedEditable = False
        Me.coPrinter.ShowHelp = False
        Me.coPrinter.Size = New System.Drawing.Size(277, 21)
        Me.coPrinter.SqlStatement = Nothing
        Me.coPrinter.TabIndex = 1
        Me.coPrinter.TextOnlyEditable = False
        Me.coPrinter.ToolTipText = ""
        '
        'lbPrinter
        '
        Me.lbPrinter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrinter.Editable = False
        Me.lbPrinter.FitToGrid = False
        Me.lbPrinter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinter.FixLanguage = False
        Me.lbPrinter.Glass = False
        Me.lbPrinter.Heading = False
        Me.lbPrinter.HelpKeyword = Nothing
        Me.lbPrinter.HelpNamespace = Nothing
        Me.lbPrinter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinter.HelpString = Nothing
        Me.lbPrinter.Location = New System.Drawing.Point(6, 24)
        Me.lbPrinter.Mark = False
        Me.lbPrinter.Name = "lbPrinter"
        Me.lbPrinter.ReducedEditable = False
        Me.lbPrinter.ShowHelp = False
        Me.lbPrinter.Size = New System.Drawing.Size(121, 16)
        Me.lbPrinter.TabIndex = 0
        Me.lbPrinter.Text = "Verfügbare Drucker"
        Me.lbPrinter.TextOnlyEditable = False
        '
        'tpCulture
        '
        Me.tpCulture.Controls.Add(Me.frCalendar)
        Me.tpCulture.Controls.Add(Me.frCulture)
        Me.tpCulture.Location = New System.Drawing.Point(4, 22)
        Me.tpCulture.Name = "tpCulture"
        Me.tpCulture.Size = New System.Drawing.Size(849, 447)
        Me.tpCulture.TabIndex = 4
        Me.tpCulture.Text = "Kultur"
        Me.tpCulture.UseVisualStyleBackColor = True
        '
        'frCalendar
        '
        Me.frCalendar.Controls.Add(Me.dfCEra)
        Me.frCalendar.Controls.Add(Me.lbCEra)
        Me.frCalendar.Controls.Add(Me.dfCAActualDate)
        Me.frCalendar.Controls.Add(Me.lbCAActualDate)
        Me.frCalendar.Controls.Add(Me.dfCACalendarType)
        Me.frCalendar.Controls.Add(Me.lbCACalendarType)
        Me.frCalendar.Controls.Add(Me.dfCACalendar)
        Me.frCalendar.Controls.Add(Me.lbCACalendar)
        Me.frCalendar.Controls.Add(Me.dfCActualDate)
        Me.frCalendar.Controls.Add(Me.lbCActualDate)
        Me.frCalendar.Controls.Add(Me.dfCFirstWeekday)
        Me.frCalendar.Controls.Add(Me.lbCFirstWeekday)
        Me.frCalendar.Controls.Add(Me.dfCWeek)
        Me.frCalendar.Controls.Add(Me.lbCWeek)
        Me.frCalendar.Controls.Add(Me.dfCMonth)
        Me.frCalendar.Controls.Add(Me.lbCMonth)
        Me.frCalendar.Controls.Add(Me.dfCCalendarType)
        Me.frCalendar.Controls.Add(Me.lbCCalendarType)
        Me.frCalendar.Controls.Add(Me.dfCCalendarName)
        Me.frCalendar.Controls.Add(Me.lbCCalendarName)
        Me.frCalendar.Controls.Add(Me.dfCDate)
        Me.frCalendar.Controls.Add(Me.dfCTime)
        Me.frCalendar.Controls.Add(Me.lbCDate)
        Me.frCalendar.Controls.Add(Me.lbCTime)
        Me.frCalendar.Cursor = System.Windows.Forms.Cursors.Default
        Me.frCalendar.Editable = False
        Me.frCalendar.FitToGrid = False
        Me.frCalendar.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frCalendar.FixLanguage = False
        Me.frCalendar.Glass = False
        Me.frCalendar.Location = New System.Drawing.Point(5, 194)
        Me.frCalendar.Mark = False
        Me.frCalendar.Name = "frCalendar"
        Me.frCalendar.ReducedEditable = False
        Me.frCalendar.Root = False
        Me.frCalendar.Size = New System.Drawing.Size(840, 246)
        Me.frCalendar.TabIndex = 1
        Me.frCalendar.TabStop = False
        Me.frCalendar.Text = "Kalender und Zeit"
        Me.frCalendar.TextOnlyEditable = False
        Me.frCalendar.TranslateDeleteQuestion = ""
        '
        'dfCEra
        '
        Me.dfCEra.AutoTime = False
        Me.dfCEra.BackColor = System.Drawing.SystemColors.Control
        Me.dfCEra.Code = Nothing
        Me.dfCEra.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCEra.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCEra.Editable = False
        Me.dfCEra.ErrorProvider = True
        Me.dfCEra.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCEra.FitToGrid = False
        Me.dfCEra.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCEra.FixLanguage = False
        Me.dfCEra.Format = ""
        Me.dfCEra.HelpKeyword = Nothing
        Me.dfCEra.HelpNamespace = Nothing
        Me.dfCEra.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCEra.HelpString = Nothing
        Me.dfCEra.Location = New System.Drawing.Point(557, 153)
        Me.dfCEra.Mark = False
        Me.dfCEra.Mask = ""
        Me.dfCEra.MaxValue = 0.0R
        Me.dfCEra.MinValue = 0.0R
        Me.dfCEra.Name = "dfCEra"
        Me.dfCEra.OldName = ""
        Me.dfCEra.PrimaryKey = False
        Me.dfCEra.PrimaryKeyIndex = 0
        Me.dfCEra.ReadOnly = True
        Me.dfCEra.ReadOnlyField = True
        Me.dfCEra.ReducedEditable = False
        Me.dfCEra.ShowHelp = False
        Me.dfCEra.Size = New System.Drawing.Size(277, 20)
        Me.dfCEra.SubMask = ""
        Me.dfCEra.TabIndex = 21
        Me.dfCEra.TabStop = False
        Me.dfCEra.TextOnlyEditable = False
        Me.dfCEra.ToolTipText = ""
        Me.dfCEra.Valence = 0
        Me.dfCEra.Value = ""
        '
        'lbCEra
        '
        Me.lbCEra.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCEra.Editable = False
        Me.lbCEra.FitToGrid = False
        Me.lbCEra.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCEra.FixLanguage = False
        Me.lbCEra.Glass = False
        Me.lbCEra.Heading = False
        Me.lbCEra.HelpKeyword = Nothing
        Me.lbCEra.HelpNamespace = Nothing
        Me.lbCEra.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCEra.HelpString = Nothing
        Me.lbCEra.Location = New System.Drawing.Point(428, 156)
        Me.lbCEra.Mark = False
        Me.lbCEra.Name = "lbCEra"
        Me.lbCEra.ReducedEditable = False
        Me.lbCEra.ShowHelp = False
        Me.lbCEra.Size = New System.Drawing.Size(123, 16)
        Me.lbCEra.TabIndex = 20
        Me.lbCEra.Text = "Ära"
        Me.lbCEra.TextOnlyEditable = False
        '
        'dfCAActualDate
        '
        Me.dfCAActualDate.AutoTime = False
        Me.dfCAActualDate.BackColor = System.Drawing.SystemColors.Control
        Me.dfCAActualDate.Code = Nothing
        Me.dfCAActualDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCAActualDate.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCAActualDate.Editable = False
        Me.dfCAActualDate.ErrorProvider = True
        Me.dfCAActualDate.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCAActualDate.FitToGrid = False
        Me.dfCAActualDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCAActualDate.FixLanguage = False
        Me.dfCAActualDate.Format = ""
        Me.dfCAActualDate.HelpKeyword = Nothing
        Me.dfCAActualDate.HelpNamespace = Nothing
        Me.dfCAActualDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCAActualDate.HelpString = Nothing
        Me.dfCAActualDate.Location = New System.Drawing.Point(557, 179)
        Me.dfCAActualDate.Mark = False
        Me.dfCAActualDate.Mask = ""
        Me.dfCAActualDate.MaxValue = 0.0R
        Me.dfCAActualDate.MinValue = 0.0R
        Me.dfCAActualDate.Name = "dfCAActualDate"
        Me.dfCAActualDate.OldName = ""
        Me.dfCAActualDate.PrimaryKey = False
        Me.dfCAActualDate.PrimaryKeyIndex = 0
        Me.dfCAActualDate.ReadOnly = True
        Me.dfCAActualDate.ReadOnlyField = True
        Me.dfCAActualDate.ReducedEditable = False
        Me.dfCAActualDate.ShowHelp = False
        Me.dfCAActualDate.Size = New System.Drawing.Size(277, 20)
        Me.dfCAActualDate.SubMask = ""
        Me.dfCAActualDate.TabIndex = 23
        Me.dfCAActualDate.TabStop = False
        Me.dfCAActualDate.TextOnlyEditable = False
        Me.dfCAActualDate.ToolTipText = ""
        Me.dfCAActualDate.Valence = 0
        Me.dfCAActualDate.Value = ""
        '
        'lbCAActualDate
        '
        Me.lbCAActualDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCAActualDate.Editable = False
        Me.lbCAActualDate.FitToGrid = False
        Me.lbCAActualDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCAActualDate.FixLanguage = False
        Me.lbCAActualDate.Glass = False
        Me.lbCAActualDate.Heading = False
        Me.lbCAActualDate.HelpKeyword = Nothing
        Me.lbCAActualDate.HelpNamespace = Nothing
        Me.lbCAActualDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCAActualDate.HelpString = Nothing
        Me.lbCAActualDate.Location = New System.Drawing.Point(428, 182)
        Me.lbCAActualDate.Mark = False
        Me.lbCAActualDate.Name = "lbCAActualDate"
        Me.lbCAActualDate.ReducedEditable = False
        Me.lbCAActualDate.ShowHelp = False
        Me.lbCAActualDate.Size = New System.Drawing.Size(123, 16)
        Me.lbCAActualDate.TabIndex = 22
        Me.lbCAActualDate.Text = "Alternatives Datum"
        Me.lbCAActualDate.TextOnlyEditable = False
        '
        'dfCACalendarType
        '
        Me.dfCACalendarType.AutoTime = False
        Me.dfCACalendarType.BackColor = System.Drawing.SystemColors.Control
        Me.dfCACalendarType.Code = Nothing
        Me.dfCACalendarType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCACalendarType.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCACalendarType.Editable = False
        Me.dfCACalendarType.ErrorProvider = True
        Me.dfCACalendarType.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCACalendarType.FitToGrid = False
        Me.dfCACalendarType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCACalendarType.FixLanguage = False
        Me.dfCACalendarType.Format = ""
        Me.dfCACalendarType.HelpKeyword = Nothing
        Me.dfCACalendarType.HelpNamespace = Nothing
        Me.dfCACalendarType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCACalendarType.HelpString = Nothing
        Me.dfCACalendarType.Location = New System.Drawing.Point(557, 48)
        Me.dfCACalendarType.Mark = False
        Me.dfCACalendarType.Mask = ""
        Me.dfCACalendarType.MaxValue = 0.0R
        Me.dfCACalendarType.MinValue = 0.0R
        Me.dfCACalendarType.Name = "dfCACalendarType"
        Me.dfCACalendarType.OldName = ""
        Me.dfCACalendarType.PrimaryKey = False
        Me.dfCACalendarType.PrimaryKeyIndex = 0
        Me.dfCACalendarType.ReadOnly = True
        Me.dfCACalendarType.ReadOnlyField = True
        Me.dfCACalendarType.ReducedEditable = False
        Me.dfCACalendarType.ShowHelp = False
        Me.dfCACalendarType.Size = New System.Drawing.Size(277, 20)
        Me.dfCACalendarType.SubMask = ""
        Me.dfCACalendarType.TabIndex = 17
        Me.dfCACalendarType.TabStop = False
        Me.dfCACalendarType.TextOnlyEditable = False
        Me.dfCACalendarType.ToolTipText = ""
        Me.dfCACalendarType.Valence = 0
        Me.dfCACalendarType.Value = ""
        '
        'lbCACalendarType
        '
        Me.lbCACalendarType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCACalendarType.Editable = False
        Me.lbCACalendarType.FitToGrid = False
        Me.lbCACalendarType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCACalendarType.FixLanguage = False
        Me.lbCACalendarType.Glass = False
        Me.lbCACalendarType.Heading = False
        Me.lbCACalendarType.HelpKeyword = Nothing
        Me.lbCACalendarType.HelpNamespace = Nothing
        Me.lbCACalendarType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCACalendarType.HelpString = Nothing
        Me.lbCACalendarType.Location = New System.Drawing.Point(428, 51)
        Me.lbCACalendarType.Mark = False
        Me.lbCACalendarType.Name = "lbCACalendarType"
        Me.lbCACalendarType.ReducedEditable = False
        Me.lbCACalendarType.ShowHelp = False
        Me.lbCACalendarType.Size = New System.Drawing.Size(123, 16)
        Me.lbCACalendarType.TabIndex = 16
        Me.lbCACalendarType.Text = "Kalenderart"
        Me.lbCACalendarType.TextOnlyEditable = False
        '
        'dfCACalendar
        '
        Me.dfCACalendar.AutoTime = False
        Me.dfCACalendar.BackColor = System.Drawing.SystemColors.Control
        Me.dfCACalendar.Code = Nothing
        Me.dfCACalendar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCACalendar.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCACalendar.Editable = False
        Me.dfCACalendar.ErrorProvider = True
        Me.dfCACalendar.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCACalendar.FitToGrid = False
        Me.dfCACalendar.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCACalendar.FixLanguage = False
        Me.dfCACalendar.Format = ""
        Me.dfCACalendar.HelpKeyword = Nothing
        Me.dfCACalendar.HelpNamespace = Nothing
        Me.dfCACalendar.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCACalendar.HelpString = Nothing
        Me.dfCACalendar.Location = New System.Drawing.Point(133, 49)
        Me.dfCACalendar.Mark = False
        Me.dfCACalendar.Mask = ""
        Me.dfCACalendar.MaxValue = 0.0R
        Me.dfCACalendar.MinValue = 0.0R
        Me.dfCACalendar.Name = "dfCACalendar"
        Me.dfCACalendar.OldName = ""
        Me.dfCACalendar.PrimaryKey = False
        Me.dfCACalendar.PrimaryKeyIndex = 0
        Me.dfCACalendar.ReadOnly = True
        Me.dfCACalendar.ReadOnlyField = True
        Me.dfCACalendar.ReducedEditable = False
        Me.dfCACalendar.ShowHelp = False
        Me.dfCACalendar.Size = New System.Drawing.Size(277, 20)
        Me.dfCACalendar.SubMask = ""
        Me.dfCACalendar.TabIndex = 3
        Me.dfCACalendar.TabStop = False
        Me.dfCACalendar.TextOnlyEditable = False
        Me.dfCACalendar.ToolTipText = ""
        Me.dfCACalendar.Valence = 0
        Me.dfCACalendar.Value = ""
        '
        'lbCACalendar
        '
        Me.lbCACalendar.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCACalendar.Editable = False
        Me.lbCACalendar.FitToGrid = False
        Me.lbCACalendar.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCACalendar.FixLanguage = False
        Me.lbCACalendar.Glass = False
        Me.lbCACalendar.Heading = False
        Me.lbCACalendar.HelpKeyword = Nothing
        Me.lbCACalendar.HelpNamespace = Nothing
        Me.lbCACalendar.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCACalendar.HelpString = Nothing
        Me.lbCACalendar.Location = New System.Drawing.Point(6, 52)
        Me.lbCACalendar.Mark = False
        Me.lbCACalendar.Name = "lbCACalendar"
        Me.lbCACalendar.ReducedEditable = False
        Me.lbCACalendar.ShowHelp = False
        Me.lbCACalendar.Size = New System.Drawing.Size(121, 16)
        Me.lbCACalendar.TabIndex = 2
        Me.lbCACalendar.Text = "Alternativer Kalender"
        Me.lbCACalendar.TextOnlyEditable = False
        '
        'dfCActualDate
        '
        Me.dfCActualDate.AutoTime = False
        Me.dfCActualDate.BackColor = System.Drawing.SystemColors.Control
        Me.dfCActualDate.Code = Nothing
        Me.dfCActualDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCActualDate.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCActualDate.Editable = False
        Me.dfCActualDate.ErrorProvider = True
        Me.dfCActualDate.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCActualDate.FitToGrid = False
        Me.dfCActualDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCActualDate.FixLanguage = False
        Me.dfCActualDate.Format = ""
        Me.dfCActualDate.HelpKeyword = Nothing
        Me.dfCActualDate.HelpNamespace = Nothing
        Me.dfCActualDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCActualDate.HelpString = Nothing
        Me.dfCActualDate.Location = New System.Drawing.Point(133, 179)
        Me.dfCActualDate.Mark = False
        Me.dfCActualDate.Mask = ""
        Me.dfCActualDate.MaxValue = 0.0R
        Me.dfCActualDate.MinValue = 0.0R
        Me.dfCActualDate.Name = "dfCActualDate"
        Me.dfCActualDate.OldName = ""
        Me.dfCActualDate.PrimaryKey = False
        Me.dfCActualDate.PrimaryKeyIndex = 0
        Me.dfCActualDate.ReadOnly = True
        Me.dfCActualDate.ReadOnlyField = True
        Me.dfCActualDate.ReducedEditable = False
        Me.dfCActualDate.ShowHelp = False
        Me.dfCActualDate.Size = New System.Drawing.Size(277, 20)
        Me.dfCActualDate.SubMask = ""
        Me.dfCActualDate.TabIndex = 13
        Me.dfCActualDate.TabStop = False
        Me.dfCActualDate.TextOnlyEditable = False
        Me.dfCActualDate.ToolTipText = ""
        Me.dfCActualDate.Valence = 0
        Me.dfCActualDate.Value = ""
        '
        'lbCActualDate
        '
        Me.lbCActualDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCActualDate.Editable = False
        Me.lbCActualDate.FitToGrid = False
        Me.lbCActualDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCActualDate.FixLanguage = False
        Me.lbCActualDate.Glass = False
        Me.lbCActualDate.Heading = False
        Me.lbCActualDate.HelpKeyword = Nothing
        Me.lbCActualDate.HelpNamespace = Nothing
        Me.lbCActualDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCActualDate.HelpString = Nothing
        Me.lbCActualDate.Location = New System.Drawing.Point(6, 182)
        Me.lbCActualDate.Mark = False
        Me.lbCActualDate.Name = "lbCActualDate"
        Me.lbCActualDate.ReducedEditable = False
        Me.lbCActualDate.ShowHelp = False
        Me.lbCActualDate.Size = New System.Drawing.Size(123, 16)
        Me.lbCActualDate.TabIndex = 12
        Me.lbCActualDate.Text = "Datum"
        Me.lbCActualDate.TextOnlyEditable = False
        '
        'dfCFirstWeekday
        '
        Me.dfCFirstWeekday.AutoTime = False
        Me.dfCFirstWeekday.BackColor = System.Drawing.SystemColors.Control
        Me.dfCFirstWeekday.Code = Nothing
        Me.dfCFirstWeekday.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCFirstWeekday.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCFirstWeekday.Editable = False
        Me.dfCFirstWeekday.ErrorProvider = True
        Me.dfCFirstWeekday.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCFirstWeekday.FitToGrid = False
        Me.dfCFirstWeekday.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCFirstWeekday.FixLanguage = False
        Me.dfCFirstWeekday.Format = ""
        Me.dfCFirstWeekday.HelpKeyword = Nothing
        Me.dfCFirstWeekday.HelpNamespace = Nothing
        Me.dfCFirstWeekday.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCFirstWeekday.HelpString = Nothing
        Me.dfCFirstWeekday.Location = New System.Drawing.Point(133, 153)
        Me.dfCFirstWeekday.Mark = False
        Me.dfCFirstWeekday.Mask = ""
        Me.dfCFirstWeekday.MaxValue = 0.0R
        Me.dfCFirstWeekday.MinValue = 0.0R
        Me.dfCFirstWeekday.Name = "dfCFirstWeekday"
        Me.dfCFirstWeekday.OldName = ""
        Me.dfCFirstWeekday.PrimaryKey = False
        Me.dfCFirstWeekday.PrimaryKeyIndex = 0
        Me.dfCFirstWeekday.ReadOnly = True
        Me.dfCFirstWeekday.ReadOnlyField = True
        Me.dfCFirstWeekday.ReducedEditable = False
        Me.dfCFirstWeekday.ShowHelp = False
        Me.dfCFirstWeekday.Size = New System.Drawing.Size(277, 20)
        Me.dfCFirstWeekday.SubMask = ""
        Me.dfCFirstWeekday.TabIndex = 11
        Me.dfCFirstWeekday.TabStop = False
        Me.dfCFirstWeekday.TextOnlyEditable = False
        Me.dfCFirstWeekday.ToolTipText = ""
        Me.dfCFirstWeekday.Valence = 0
        Me.dfCFirstWeekday.Value = ""
        '
        'lbCFirstWeekday
        '
        Me.lbCFirstWeekday.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCFirstWeekday.Editable = False
        Me.lbCFirstWeekday.FitToGrid = False
        Me.lbCFirstWeekday.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCFirstWeekday.FixLanguage = False
        Me.lbCFirstWeekday.Glass = False
        Me.lbCFirstWeekday.Heading = False
        Me.lbCFirstWeekday.HelpKeyword = Nothing
        Me.lbCFirstWeekday.HelpNamespace = Nothing
        Me.lbCFirstWeekday.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCFirstWeekday.HelpString = Nothing
        Me.lbCFirstWeekday.Location = New System.Drawing.Point(6, 156)
        Me.lbCFirstWeekday.Mark = False
        Me.lbCFirstWeekday.Name = "lbCFirstWeekday"
        Me.lbCFirstWeekday.ReducedEditable = False
        Me.lbCFirstWeekday.ShowHelp = False
        Me.lbCFirstWeekday.Size = New System.Drawing.Size(121, 16)
        Me.lbCFirstWeekday.TabIndex = 10
        Me.lbCFirstWeekday.Text = "Erster Wochentag"
        Me.lbCFirstWeekday.TextOnlyEditable = False
        '
        'dfCWeek
        '
        Me.dfCWeek.AutoTime = False
        Me.dfCWeek.BackColor = System.Drawing.SystemColors.Control
        Me.dfCWeek.Code = Nothing
        Me.dfCWeek.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCWeek.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCWeek.Editable = False
        Me.dfCWeek.ErrorProvider = True
        Me.dfCWeek.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCWeek.FitToGrid = False
        Me.dfCWeek.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCWeek.FixLanguage = False
        Me.dfCWeek.Format = ""
        Me.dfCWeek.HelpKeyword = Nothing
        Me.dfCWeek.HelpNamespace = Nothing
        Me.dfCWeek.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCWeek.HelpString = Nothing
        Me.dfCWeek.Location = New System.Drawing.Point(133, 127)
        Me.dfCWeek.Mark = False
        Me.dfCWeek.Mask = ""
        Me.dfCWeek.MaxValue = 0.0R
        Me.dfCWeek.MinValue = 0.0R
        Me.dfCWeek.Name = "dfCWeek"
        Me.dfCWeek.OldName = ""
        Me.dfCWeek.PrimaryKey = False
        Me.dfCWeek.PrimaryKeyIndex = 0
        Me.dfCWeek.ReadOnly = True
        Me.dfCWeek.ReadOnlyField = True
        Me.dfCWeek.ReducedEditable = False
        Me.dfCWeek.ShowHelp = False
        Me.dfCWeek.Size = New System.Drawing.Size(701, 20)
        Me.dfCWeek.SubMask = ""
        Me.dfCWeek.TabIndex = 9
        Me.dfCWeek.TabStop = False
        Me.dfCWeek.TextOnlyEditable = False
        Me.dfCWeek.ToolTipText = ""
        Me.dfCWeek.Valence = 0
        Me.dfCWeek.Value = ""
        '
        'lbCWeek
        '
        Me.lbCWeek.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCWeek.Editable = False
        Me.lbCWeek.FitToGrid = False
        Me.lbCWeek.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCWeek.FixLanguage = False
        Me.lbCWeek.Glass = False
        Me.lbCWeek.Heading = False
        Me.lbCWeek.HelpKeyword = Nothing
        Me.lbCWeek.HelpNamespace = Nothing
        Me.lbCWeek.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCWeek.HelpString = Nothing
        Me.lbCWeek.Location = New System.Drawing.Point(6, 130)
        Me.lbCWeek.Mark = False
        Me.lbCWeek.Name = "lbCWeek"
        Me.lbCWeek.ReducedEditable = False
        Me.lbCWeek.ShowHelp = False
        Me.lbCWeek.Size = New System.Drawing.Size(121, 16)
        Me.lbCWeek.TabIndex = 8
        Me.lbCWeek.Text = "Wochentage"
        Me.lbCWeek.TextOnlyEditable = False
        '
        'dfCMonth
        '
        Me.dfCMonth.AutoTime = False
        Me.dfCMonth.BackColor = System.Drawing.SystemColors.Control
        Me.dfCMonth.Code = Nothing
        Me.dfCMonth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCMonth.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCMonth.Editable = False
        Me.dfCMonth.ErrorProvider = True
        Me.dfCMonth.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCMonth.FitToGrid = False
        Me.dfCMonth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCMonth.FixLanguage = False
        Me.dfCMonth.Format = ""
        Me.dfCMonth.HelpKeyword = Nothing
        Me.dfCMonth.HelpNamespace = Nothing
        Me.dfCMonth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCMonth.HelpString = Nothing
        Me.dfCMonth.Location = New System.Drawing.Point(133, 101)
        Me.dfCMonth.Mark = False
        Me.dfCMonth.Mask = ""
        Me.dfCMonth.MaxValue = 0.0R
        Me.dfCMonth.MinValue = 0.0R
        Me.dfCMonth.Name = "dfCMonth"
        Me.dfCMonth.OldName = ""
        Me.dfCMonth.PrimaryKey = False
        Me.dfCMonth.PrimaryKeyIndex = 0
        Me.dfCMonth.ReadOnly = True
        Me.dfCMonth.ReadOnlyField = True
        Me.dfCMonth.ReducedEditable = False
        Me.dfCMonth.ShowHelp = False
        Me.dfCMonth.Size = New System.Drawing.Size(701, 20)
        Me.dfCMonth.SubMask = ""
        Me.dfCMonth.TabIndex = 7
        Me.dfCMonth.TabStop = False
        Me.dfCMonth.TextOnlyEditable = False
        Me.dfCMonth.ToolTipText = ""
        Me.dfCMonth.Valence = 0
        Me.dfCMonth.Value = ""
        '
        'lbCMonth
        '
        Me.lbCMonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCMonth.Editable = False
        Me.lbCMonth.FitToGrid = False
        Me.lbCMonth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCMonth.FixLanguage = False
        Me.lbCMonth.Glass = False
        Me.lbCMonth.Heading = False
        Me.lbCMonth.HelpKeyword = Nothing
        Me.lbCMonth.HelpNamespace = Nothing
        Me.lbCMonth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCMonth.HelpString = Nothing
        Me.lbCMonth.Location = New System.Drawing.Point(6, 104)
        Me.lbCMonth.Mark = False
        Me.lbCMonth.Name = "lbCMonth"
        Me.lbCMonth.ReducedEditable = False
        Me.lbCMonth.ShowHelp = False
        Me.lbCMonth.Size = New System.Drawing.Size(121, 16)
        Me.lbCMonth.TabIndex = 6
        Me.lbCMonth.Text = "Monate"
        Me.lbCMonth.TextOnlyEditable = False
        '
        'dfCCalendarType
        '
        Me.dfCCalendarType.AutoTime = False
        Me.dfCCalendarType.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCalendarType.Code = Nothing
        Me.dfCCalendarType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCalendarType.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCCalendarType.Editable = False
        Me.dfCCalendarType.ErrorProvider = True
        Me.dfCCalendarType.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCCalendarType.FitToGrid = False
        Me.dfCCalendarType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCalendarType.FixLanguage = False
        Me.dfCCalendarType.Format = ""
        Me.dfCCalendarType.HelpKeyword = Nothing
        Me.dfCCalendarType.HelpNamespace = Nothing
        Me.dfCCalendarType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCalendarType.HelpString = Nothing
        Me.dfCCalendarType.Location = New System.Drawing.Point(557, 23)
        Me.dfCCalendarType.Mark = False
        Me.dfCCalendarType.Mask = ""
        Me.dfCCalendarType.MaxValue = 0.0R
        Me.dfCCalendarType.MinValue = 0.0R
        Me.dfCCalendarType.Name = "dfCCalendarType"
        Me.dfCCalendarType.OldName = ""
        Me.dfCCalendarType.PrimaryKey = False
        Me.dfCCalendarType.PrimaryKeyIndex = 0
        Me.dfCCalendarType.ReadOnly = True
        Me.dfCCalendarType.ReadOnlyField = True
        Me.dfCCalendarType.ReducedEditable = False
        Me.dfCCalendarType.ShowHelp = False
        Me.dfCCalendarType.Size = New System.Drawing.Size(277, 20)
        Me.dfCCalendarType.SubMask = ""
        Me.dfCCalendarType.TabIndex = 15
        Me.dfCCalendarType.TabStop = False
        Me.dfCCalendarType.TextOnlyEditable = False
        Me.dfCCalendarType.ToolTipText = ""
        Me.dfCCalendarType.Valence = 0
        Me.dfCCalendarType.Value = ""
        '
        'lbCCalendarType
        '
        Me.lbCCalendarType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCCalendarType.Editable = False
        Me.lbCCalendarType.FitToGrid = False
        Me.lbCCalendarType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCalendarType.FixLanguage = False
        Me.lbCCalendarType.Glass = False
        Me.lbCCalendarType.Heading = False
        Me.lbCCalendarType.HelpKeyword = Nothing
        Me.lbCCalendarType.HelpNamespace = Nothing
        Me.lbCCalendarType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCalendarType.HelpString = Nothing
        Me.lbCCalendarType.Location = New System.Drawing.Point(428, 26)
        Me.lbCCalendarType.Mark = False
        Me.lbCCalendarType.Name = "lbCCalendarType"
        Me.lbCCalendarType.ReducedEditable = False
        Me.lbCCalendarType.ShowHelp = False
        Me.lbCCalendarType.Size = New System.Drawing.Size(123, 16)
        Me.lbCCalendarType.TabIndex = 14
        Me.lbCCalendarType.Text = "Kalenderart"
        Me.lbCCalendarType.TextOnlyEditable = False
        '
        'dfCCalendarName
        '
        Me.dfCCalendarName.AutoTime = False
        Me.dfCCalendarName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCalendarName.Code = Nothing
        Me.dfCCalendarName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCalendarName.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCCalendarName.Editable = False
        Me.dfCCalendarName.ErrorProvider = True
        Me.dfCCalendarName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCCalendarName.FitToGrid = False
        Me.dfCCalendarName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCalendarName.FixLanguage = False
        Me.dfCCalendarName.Format = ""
        Me.dfCCalendarName.HelpKeyword = Nothing
        Me.dfCCalendarName.HelpNamespace = Nothing
        Me.dfCCalendarName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCalendarName.HelpString = Nothing
        Me.dfCCalendarName.Location = New System.Drawing.Point(133, 23)
        Me.dfCCalendarName.Mark = False
        Me.dfCCalendarName.Mask = ""
        Me.dfCCalendarName.MaxValue = 0.0R
        Me.dfCCalendarName.MinValue = 0.0R
        Me.dfCCalendarName.Name = "dfCCalendarName"
        Me.dfCCalendarName.OldName = ""
        Me.dfCCalendarName.PrimaryKey = False
        Me.dfCCalendarName.PrimaryKeyIndex = 0
        Me.dfCCalendarName.ReadOnly = True
        Me.dfCCalendarName.ReadOnlyField = True
        Me.dfCCalendarName.ReducedEditable = False
        Me.dfCCalendarName.ShowHelp = False
        Me.dfCCalendarName.Size = New System.Drawing.Size(277, 20)
        Me.dfCCalendarName.SubMask = ""
        Me.dfCCalendarName.TabIndex = 1
        Me.dfCCalendarName.TabStop = False
        Me.dfCCalendarName.TextOnlyEditable = False
        Me.dfCCalendarName.ToolTipText = ""
        Me.dfCCalendarName.Valence = 0
        Me.dfCCalendarName.Value = ""
        '
        'lbCCalendarName
        '
        Me.lbCCalendarName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCCalendarName.Editable = False
        Me.lbCCalendarName.FitToGrid = False
        Me.lbCCalendarName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCalendarName.FixLanguage = False
        Me.lbCCalendarName.Glass = False
        Me.lbCCalendarName.Heading = False
        Me.lbCCalendarName.HelpKeyword = Nothing
        Me.lbCCalendarName.HelpNamespace = Nothing
        Me.lbCCalendarName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCalendarName.HelpString = Nothing
        Me.lbCCalendarName.Location = New System.Drawing.Point(6, 26)
        Me.lbCCalendarName.Mark = False
        Me.lbCCalendarName.Name = "lbCCalendarName"
        Me.lbCCalendarName.ReducedEditable = False
        Me.lbCCalendarName.ShowHelp = False
        Me.lbCCalendarName.Size = New System.Drawing.Size(121, 16)
        Me.lbCCalendarName.TabIndex = 0
        Me.lbCCalendarName.Text = "Kalender"
        Me.lbCCalendarName.TextOnlyEditable = False
        '
        'dfCDate
        '
        Me.dfCDate.AutoTime = False
        Me.dfCDate.BackColor = System.Drawing.SystemColors.Control
        Me.dfCDate.Code = Nothing
        Me.dfCDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCDate.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCDate.Editable = False
        Me.dfCDate.ErrorProvider = True
        Me.dfCDate.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCDate.FitToGrid = False
        Me.dfCDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCDate.FixLanguage = False
        Me.dfCDate.Format = ""
        Me.dfCDate.HelpKeyword = Nothing
        Me.dfCDate.HelpNamespace = Nothing
        Me.dfCDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCDate.HelpString = Nothing
        Me.dfCDate.Location = New System.Drawing.Point(133, 75)
        Me.dfCDate.Mark = False
        Me.dfCDate.Mask = ""
        Me.dfCDate.MaxValue = 0.0R
        Me.dfCDate.MinValue = 0.0R
        Me.dfCDate.Name = "dfCDate"
        Me.dfCDate.OldName = ""
        Me.dfCDate.PrimaryKey = False
        Me.dfCDate.PrimaryKeyIndex = 0
        Me.dfCDate.ReadOnly = True
        Me.dfCDate.ReadOnlyField = True
        Me.dfCDate.ReducedEditable = False
        Me.dfCDate.ShowHelp = False
        Me.dfCDate.Size = New System.Drawing.Size(277, 20)
        Me.dfCDate.SubMask = ""
        Me.dfCDate.TabIndex = 5
        Me.dfCDate.TabStop = False
        Me.dfCDate.TextOnlyEditable = False
        Me.dfCDate.ToolTipText = ""
        Me.dfCDate.Valence = 0
        Me.dfCDate.Value = ""
        '
        'dfCTime
        '
        Me.dfCTime.AutoTime = False
        Me.dfCTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfCTime.Code = Nothing
        Me.dfCTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCTime.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCTime.Editable = False
        Me.dfCTime.ErrorProvider = True
        Me.dfCTime.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCTime.FitToGrid = False
        Me.dfCTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCTime.FixLanguage = False
        Me.dfCTime.Format = ""
        Me.dfCTime.HelpKeyword = Nothing
        Me.dfCTime.HelpNamespace = Nothing
        Me.dfCTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCTime.HelpString = Nothing
        Me.dfCTime.Location = New System.Drawing.Point(557, 75)
        Me.dfCTime.Mark = False
        Me.dfCTime.Mask = ""
        Me.dfCTime.MaxValue = 0.0R
        Me.dfCTime.MinValue = 0.0R
        Me.dfCTime.Name = "dfCTime"
        Me.dfCTime.OldName = ""
        Me.dfCTime.PrimaryKey = False
        Me.dfCTime.PrimaryKeyIndex = 0
        Me.dfCTime.ReadOnly = True
        Me.dfCTime.ReadOnlyField = True
        Me.dfCTime.ReducedEditable = False
        Me.dfCTime.ShowHelp = False
        Me.dfCTime.Size = New System.Drawing.Size(277, 20)
        Me.dfCTime.SubMask = ""
        Me.dfCTime.TabIndex = 19
        Me.dfCTime.TabStop = False
        Me.dfCTime.TextOnlyEditable = False
        Me.dfCTime.ToolTipText = ""
        Me.dfCTime.Valence = 0
        Me.dfCTime.Value = ""
        '
        'lbCDate
        '
        Me.lbCDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCDate.Editable = False
        Me.lbCDate.FitToGrid = False
        Me.lbCDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCDate.FixLanguage = False
        Me.lbCDate.Glass = False
        Me.lbCDate.Heading = False
        Me.lbCDate.HelpKeyword = Nothing
        Me.lbCDate.HelpNamespace = Nothing
        Me.lbCDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCDate.HelpString = Nothing
        Me.lbCDate.Location = New System.Drawing.Point(6, 78)
        Me.lbCDate.Mark = False
        Me.lbCDate.Name = "lbCDate"
        Me.lbCDate.ReducedEditable = False
        Me.lbCDate.ShowHelp = False
        Me.lbCDate.Size = New System.Drawing.Size(121, 16)
        Me.lbCDate.TabIndex = 4
        Me.lbCDate.Text = "Datumsformat"
        Me.lbCDate.TextOnlyEditable = False
        '
        'lbCTime
        '
        Me.lbCTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCTime.Editable = False
        Me.lbCTime.FitToGrid = False
        Me.lbCTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCTime.FixLanguage = False
        Me.lbCTime.Glass = False
        Me.lbCTime.Heading = False
        Me.lbCTime.HelpKeyword = Nothing
        Me.lbCTime.HelpNamespace = Nothing
        Me.lbCTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCTime.HelpString = Nothing
        Me.lbCTime.Location = New System.Drawing.Point(428, 78)
        Me.lbCTime.Mark = False
        Me.lbCTime.Name = "lbCTime"
        Me.lbCTime.ReducedEditable = False
        Me.lbCTime.ShowHelp = False
        Me.lbCTime.Size = New System.Drawing.Size(123, 16)
        Me.lbCTime.TabIndex = 18
        Me.lbCTime.Text = "Zeitformat"
        Me.lbCTime.TextOnlyEditable = False
        '
        'frCulture
        '
        Me.frCulture.Controls.Add(Me.dfTimeZone)
        Me.frCulture.Controls.Add(Me.lbTimezone)
        Me.frCulture.Controls.Add(Me.cbRightToLeft)
        Me.frCulture.Controls.Add(Me.lbRightToLeft)
        Me.frCulture.Controls.Add(Me.coCInstalled)
        Me.frCulture.Controls.Add(Me.lbCInstalled)
        Me.frCulture.Controls.Add(Me.dfCodePage)
        Me.frCulture.Controls.Add(Me.lbCodePage)
        Me.frCulture.Controls.Add(Me.cbMetric)
        Me.frCulture.Controls.Add(Me.lbMetric)
        Me.frCulture.Controls.Add(Me.dfCSeparator)
        Me.frCulture.Controls.Add(Me.dfCDecimalSeparator)
        Me.frCulture.Controls.Add(Me.lbCSeparator)
        Me.frCulture.Controls.Add(Me.lbCDecimalSeparator)
        Me.frCulture.Controls.Add(Me.dfCCurrencyName)
        Me.frCulture.Controls.Add(Me.dfCCurrency)
        Me.frCulture.Controls.Add(Me.lbCCurrencyName)
        Me.frCulture.Controls.Add(Me.lbCCurrency)
        Me.frCulture.Controls.Add(Me.dfCCultureShortName)
        Me.frCulture.Controls.Add(Me.lbCCultureShortName)
        Me.frCulture.Controls.Add(Me.dfCCultureID)
        Me.frCulture.Controls.Add(Me.lbCCultureID)
        Me.frCulture.Controls.Add(Me.dfCName)
        Me.frCulture.Controls.Add(Me.dfCEnglishName)
        Me.frCulture.Controls.Add(Me.lbCName)
        Me.frCulture.Controls.Add(Me.lbCEnglishName)
        Me.frCulture.Cursor = System.Windows.Forms.Cursors.Default
        Me.frCulture.Editable = False
        Me.frCulture.FitToGrid = False
        Me.frCulture.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frCulture.FixLanguage = False
        Me.frCulture.Glass = False
        Me.frCulture.Location = New System.Drawing.Point(5, 6)
        Me.frCulture.Mark = False
        Me.frCulture.Name = "frCulture"
        Me.frCulture.ReducedEditable = False
        Me.frCulture.Root = False
        Me.frCulture.Size = New System.Drawing.Size(840, 182)
        Me.frCulture.TabIndex = 0
        Me.frCulture.TabStop = False
        Me.frCulture.Text = "Kultur"
        Me.frCulture.TextOnlyEditable = False
        Me.frCulture.TranslateDeleteQuestion = ""
        '
        'dfTimeZone
        '
        Me.dfTimeZone.AutoTime = False
        Me.dfTimeZone.BackColor = System.Drawing.SystemColors.Control
        Me.dfTimeZone.Code = Nothing
        Me.dfTimeZone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfTimeZone.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfTimeZone.Editable = False
        Me.dfTimeZone.ErrorProvider = True
        Me.dfTimeZone.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfTimeZone.FitToGrid = False
        Me.dfTimeZone.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfTimeZone.FixLanguage = False
        Me.dfTimeZone.Format = ""
        Me.dfTimeZone.HelpKeyword = Nothing
        Me.dfTimeZone.HelpNamespace = Nothing
        Me.dfTimeZone.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfTimeZone.HelpString = Nothing
        Me.dfTimeZone.Location = New System.Drawing.Point(557, 19)
        Me.dfTimeZone.Mark = False
        Me.dfTimeZone.Mask = ""
        Me.dfTimeZone.MaxValue = 0.0R
        Me.dfTimeZone.MinValue = 0.0R
        Me.dfTimeZone.Name = "dfTimeZone"
        Me.dfTimeZone.OldName = ""
        Me.dfTimeZone.PrimaryKey = False
        Me.dfTimeZone.PrimaryKeyIndex = 0
        Me.dfTimeZone.ReadOnly = True
        Me.dfTimeZone.ReadOnlyField = True
        Me.dfTimeZone.ReducedEditable = False
        Me.dfTimeZone.ShowHelp = False
        Me.dfTimeZone.Size = New System.Drawing.Size(277, 20)
        Me.dfTimeZone.SubMask = ""
        Me.dfTimeZone.TabIndex = 15
        Me.dfTimeZone.TabStop = False
        Me.dfTimeZone.TextOnlyEditable = False
        Me.dfTimeZone.ToolTipText = ""
        Me.dfTimeZone.Valence = 0
        Me.dfTimeZone.Value = ""
        '
        'lbTimezone
        '
        Me.lbTimezone.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbTimezone.Editable = False
        Me.lbTimezone.FitToGrid = False
        Me.lbTimezone.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTimezone.FixLanguage = False
        Me.lbTimezone.Glass = False
        Me.lbTimezone.Heading = False
        Me.lbTimezone.HelpKeyword = Nothing
        Me.lbTimezone.HelpNamespace = Nothing
        Me.lbTimezone.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTimezone.HelpString = Nothing
        Me.lbTimezone.Location = New System.Drawing.Point(428, 24)
        Me.lbTimezone.Mark = False
        Me.lbTimezone.Name = "lbTimezone"
        Me.lbTimezone.ReducedEditable = False
        Me.lbTimezone.ShowHelp = False
        Me.lbTimezone.Size = New System.Drawing.Size(123, 16)
        Me.lbTimezone.TabIndex = 14
        Me.lbTimezone.Text = "Aktuelle Zeitzone"
        Me.lbTimezone.TextOnlyEditable = False
        '
        'cbRightToLeft
        '
        Me.cbRightToLeft.AutoCheck = False
        Me.cbRightToLeft.AutoSize = True
        Me.cbRightToLeft.Code = Nothing
        Me.cbRightToLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbRightToLeft.Editable = False
        Me.cbRightToLeft.FitToGrid = False
        Me.cbRightToLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbRightToLeft.FixLanguage = False
        Me.cbRightToLeft.Glass = False
        Me.cbRightToLeft.HelpKeyword = Nothing
        Me.cbRightToLeft.HelpNamespace = Nothing
        Me.cbRightToLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbRightToLeft.HelpString = Nothing
        Me.cbRightToLeft.Location = New System.Drawing.Point(395, 153)
        Me.cbRightToLeft.Mark = False
        Me.cbRightToLeft.Name = "cbRightToLeft"
        Me.cbRightToLeft.OldName = ""
        Me.cbRightToLeft.ReducedEditable = False
        Me.cbRightToLeft.ShowHelp = False
        Me.cbRightToLeft.Size = New System.Drawing.Size(15, 14)
        Me.cbRightToLeft.TabIndex = 13
        Me.cbRightToLeft.TextOnlyEditable = False
        Me.cbRightToLeft.ToolTipText = ""
        Me.cbRightToLeft.UseVisualStyleBackColor = True
    End Sub

End Class
