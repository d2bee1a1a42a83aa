Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()
        Me.dfDatabaseServer.Mask = ""
        Me.dfDatabaseServer.MaxValue = 0.0R
        Me.dfDatabaseServer.MinValue = 0.0R
        Me.dfDatabaseServer.Name = "dfDatabaseServer"
        Me.dfDatabaseServer.OldName = ""
        Me.dfDatabaseServer.PrimaryKey = False
        Me.dfDatabaseServer.PrimaryKeyIndex = 0
        Me.dfDatabaseServer.ReadOnly = True
        Me.dfDatabaseServer.ReadOnlyField = True
        Me.dfDatabaseServer.ReducedEditable = False
        Me.dfDatabaseServer.ShowHelp = False
        Me.dfDatabaseServer.Size = New System.Drawing.Size(277, 20)
        Me.dfDatabaseServer.SubMask = ""
        Me.dfDatabaseServer.TabIndex = 40
        Me.dfDatabaseServer.TabStop = False
        Me.dfDatabaseServer.TextOnlyEditable = False
        Me.dfDatabaseServer.ToolTipText = ""
        Me.dfDatabaseServer.Valence = 0
        Me.dfDatabaseServer.Value = ""
        '
        'cbDatabaseRam
        '
        Me.cbDatabaseRam.AutoCheck = False
        Me.cbDatabaseRam.AutoSize = True
        Me.cbDatabaseRam.Code = Nothing
        Me.cbDatabaseRam.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbDatabaseRam.Editable = False
        Me.cbDatabaseRam.FitToGrid = False
        Me.cbDatabaseRam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDatabaseRam.FixLanguage = False
        Me.cbDatabaseRam.Glass = False
        Me.cbDatabaseRam.HelpKeyword = Nothing
        Me.cbDatabaseRam.HelpNamespace = Nothing
        Me.cbDatabaseRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDatabaseRam.HelpString = Nothing
        Me.cbDatabaseRam.Location = New System.Drawing.Point(557, 155)
        Me.cbDatabaseRam.Mark = False
        Me.cbDatabaseRam.Name = "cbDatabaseRam"
        Me.cbDatabaseRam.OldName = ""
        Me.cbDatabaseRam.ReducedEditable = False
        Me.cbDatabaseRam.ShowHelp = False
        Me.cbDatabaseRam.Size = New System.Drawing.Size(15, 14)
        Me.cbDatabaseRam.TabIndex = 37
        Me.cbDatabaseRam.TextOnlyEditable = False
        Me.cbDatabaseRam.ToolTipText = ""
        Me.cbDatabaseRam.UseVisualStyleBackColor = True
        '
        'lbDatabaseRam
        '
        Me.lbDatabaseRam.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseRam.Editable = False
        Me.lbDatabaseRam.FitToGrid = False
        Me.lbDatabaseRam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseRam.FixLanguage = False
        Me.lbDatabaseRam.Glass = False
        Me.lbDatabaseRam.Heading = False
        Me.lbDatabaseRam.HelpKeyword = Nothing
        Me.lbDatabaseRam.HelpNamespace = Nothing
        Me.lbDatabaseRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseRam.HelpString = Nothing
        Me.lbDatabaseRam.Location = New System.Drawing.Point(428, 155)
        Me.lbDatabaseRam.Mark = False
        Me.lbDatabaseRam.Name = "lbDatabaseRam"
        Me.lbDatabaseRam.ReducedEditable = False
        Me.lbDatabaseRam.ShowHelp = False
        Me.lbDatabaseRam.Size = New System.Drawing.Size(123, 16)
        Me.lbDatabaseRam.TabIndex = 36
        Me.lbDatabaseRam.Text = "RAM"
        Me.lbDatabaseRam.TextOnlyEditable = False
        '
        'cbDatabaseLocal
        '
        Me.cbDatabaseLocal.AutoCheck = False
        Me.cbDatabaseLocal.AutoSize = True
        Me.cbDatabaseLocal.Code = Nothing
        Me.cbDatabaseLocal.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbDatabaseLocal.Editable = False
        Me.cbDatabaseLocal.FitToGrid = False
        Me.cbDatabaseLocal.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDatabaseLocal.FixLanguage = False
        Me.cbDatabaseLocal.Glass = False
        Me.cbDatabaseLocal.HelpKeyword = Nothing
        Me.cbDatabaseLocal.HelpNamespace = Nothing
        Me.cbDatabaseLocal.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDatabaseLocal.HelpString = Nothing
        Me.cbDatabaseLocal.Location = New System.Drawing.Point(819, 155)
        Me.cbDatabaseLocal.Mark = False
        Me.cbDatabaseLocal.Name = "cbDatabaseLocal"
        Me.cbDatabaseLocal.OldName = ""
        Me.cbDatabaseLocal.ReducedEditable = False
        Me.cbDatabaseLocal.ShowHelp = False
        Me.cbDatabaseLocal.Size = New System.Drawing.Size(15, 14)
        Me.cbDatabaseLocal.TabIndex = 35
        Me.cbDatabaseLocal.TextOnlyEditable = False
        Me.cbDatabaseLocal.ToolTipText = ""
        Me.cbDatabaseLocal.UseVisualStyleBackColor = True
        '
        'lbDatabaseLocal
        '
        Me.lbDatabaseLocal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseLocal.Editable = False
        Me.lbDatabaseLocal.FitToGrid = False
        Me.lbDatabaseLocal.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseLocal.FixLanguage = False
        Me.lbDatabaseLocal.Glass = False
        Me.lbDatabaseLocal.Heading = False
        Me.lbDatabaseLocal.HelpKeyword = Nothing
        Me.lbDatabaseLocal.HelpNamespace = Nothing
        Me.lbDatabaseLocal.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseLocal.HelpString = Nothing
        Me.lbDatabaseLocal.Location = New System.Drawing.Point(690, 155)
        Me.lbDatabaseLocal.Mark = False
        Me.lbDatabaseLocal.Name = "lbDatabaseLocal"
        Me.lbDatabaseLocal.ReducedEditable = False
        Me.lbDatabaseLocal.ShowHelp = False
        Me.lbDatabaseLocal.Size = New System.Drawing.Size(123, 16)
        Me.lbDatabaseLocal.TabIndex = 34
        Me.lbDatabaseLocal.Text = "Lokal"
        Me.lbDatabaseLocal.TextOnlyEditable = False
        '
        'cbDatabaseUsb
        '
        Me.cbDatabaseUsb.AutoCheck = False
        Me.cbDatabaseUsb.AutoSize = True
        Me.cbDatabaseUsb.Code = Nothing
        Me.cbDatabaseUsb.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbDatabaseUsb.Editable = False
        Me.cbDatabaseUsb.FitToGrid = False
        Me.cbDatabaseUsb.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDatabaseUsb.FixLanguage = False
        Me.cbDatabaseUsb.Glass = False
        Me.cbDatabaseUsb.HelpKeyword = Nothing
        Me.cbDatabaseUsb.HelpNamespace = Nothing
        Me.cbDatabaseUsb.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDatabaseUsb.HelpString = Nothing
        Me.cbDatabaseUsb.Location = New System.Drawing.Point(397, 155)
        Me.cbDatabaseUsb.Mark = False
        Me.cbDatabaseUsb.Name = "cbDatabaseUsb"
        Me.cbDatabaseUsb.OldName = ""
        Me.cbDatabaseUsb.ReducedEditable = False
        Me.cbDatabaseUsb.ShowHelp = False
        Me.cbDatabaseUsb.Size = New System.Drawing.Size(15, 14)
        Me.cbDatabaseUsb.TabIndex = 33
        Me.cbDatabaseUsb.TextOnlyEditable = False
        Me.cbDatabaseUsb.ToolTipText = ""
        Me.cbDatabaseUsb.UseVisualStyleBackColor = True
        '
        'lbDatabaseUsb
        '
        Me.lbDatabaseUsb.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseUsb.Editable = False
        Me.lbDatabaseUsb.FitToGrid = False
        Me.lbDatabaseUsb.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseUsb.FixLanguage = False
        Me.lbDatabaseUsb.Glass = False
        Me.lbDatabaseUsb.Heading = False
        Me.lbDatabaseUsb.HelpKeyword = Nothing
        Me.lbDatabaseUsb.HelpNamespace = Nothing
        Me.lbDatabaseUsb.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseUsb.HelpString = Nothing
        Me.lbDatabaseUsb.Location = New System.Drawing.Point(224, 155)
        Me.lbDatabaseUsb.Mark = False
        Me.lbDatabaseUsb.Name = "lbDatabaseUsb"
        Me.lbDatabaseUsb.ReducedEditable = False
        Me.lbDatabaseUsb.ShowHelp = False
        Me.lbDatabaseUsb.Size = New System.Drawing.Size(123, 16)
        Me.lbDatabaseUsb.TabIndex = 32
        Me.lbDatabaseUsb.Text = "Wechseldatenträger"
        Me.lbDatabaseUsb.TextOnlyEditable = False
        '
        'cbDatabaseNetworkDrive
        '
        Me.cbDatabaseNetworkDrive.AutoCheck = False
        Me.cbDatabaseNetworkDrive.AutoSize = True
        Me.cbDatabaseNetworkDrive.Code = Nothing
        Me.cbDatabaseNetworkDrive.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbDatabaseNetworkDrive.Editable = False
        Me.cbDatabaseNetworkDrive.FitToGrid = False
        Me.cbDatabaseNetworkDrive.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDatabaseNetworkDrive.FixLanguage = False
        Me.cbDatabaseNetworkDrive.Glass = False
        Me.cbDatabaseNetworkDrive.HelpKeyword = Nothing
        Me.cbDatabaseNetworkDrive.HelpNamespace = Nothing
        Me.cbDatabaseNetworkDrive.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDatabaseNetworkDrive.HelpString = Nothing
        Me.cbDatabaseNetworkDrive.Location = New System.Drawing.Point(133, 155)
        Me.cbDatabaseNetworkDrive.Mark = False
        Me.cbDatabaseNetworkDrive.Name = "cbDatabaseNetworkDrive"
        Me.cbDatabaseNetworkDrive.OldName = ""
        Me.cbDatabaseNetworkDrive.ReducedEditable = False
        Me.cbDatabaseNetworkDrive.ShowHelp = False
        Me.cbDatabaseNetworkDrive.Size = New System.Drawing.Size(15, 14)
        Me.cbDatabaseNetworkDrive.TabIndex = 31
        Me.cbDatabaseNetworkDrive.TextOnlyEditable = False
        Me.cbDatabaseNetworkDrive.ToolTipText = ""
        Me.cbDatabaseNetworkDrive.UseVisualStyleBackColor = True
        '
        'lbDatabaseNetworkDrive
        '
        Me.lbDatabaseNetworkDrive.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseNetworkDrive.Editable = False
        Me.lbDatabaseNetworkDrive.FitToGrid = False
        Me.lbDatabaseNetworkDrive.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseNetworkDrive.FixLanguage = False
        Me.lbDatabaseNetworkDrive.Glass = False
        Me.lbDatabaseNetworkDrive.Heading = False
        Me.lbDatabaseNetworkDrive.HelpKeyword = Nothing
        Me.lbDatabaseNetworkDrive.HelpNamespace = Nothing
        Me.lbDatabaseNetworkDrive.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseNetworkDrive.HelpString = Nothing
        Me.lbDatabaseNetworkDrive.Location = New System.Drawing.Point(6, 155)
        Me.lbDatabaseNetworkDrive.Mark = False
        Me.lbDatabaseNetworkDrive.Name = "lbDatabaseNetworkDrive"
        Me.lbDatabaseNetworkDrive.ReducedEditable = False
        Me.lbDatabaseNetworkDrive.ShowHelp = False
        Me.lbDatabaseNetworkDrive.Size = New System.Drawing.Size(123, 16)
        Me.lbDatabaseNetworkDrive.TabIndex = 30
        Me.lbDatabaseNetworkDrive.Text = "Netzlaufwerk"
        Me.lbDatabaseNetworkDrive.TextOnlyEditable = False
        '
        'coDatabaseViews
        '
        Me.coDatabaseViews.AutoCompleteInList = False
        Me.coDatabaseViews.Code = Nothing
        Me.coDatabaseViews.DropDownListAlternativeDrawMode = False
        Me.coDatabaseViews.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDatabaseViews.Editable = False
        Me.coDatabaseViews.FitToGrid = False
        Me.coDatabaseViews.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDatabaseViews.FixLanguage = False
        Me.coDatabaseViews.HelpKeyword = Nothing
        Me.coDatabaseViews.HelpNamespace = Nothing
        Me.coDatabaseViews.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDatabaseViews.HelpString = Nothing
        Me.coDatabaseViews.LanguageBox = False
        Me.coDatabaseViews.Location = New System.Drawing.Point(557, 255)
        Me.coDatabaseViews.Mark = False
        Me.coDatabaseViews.Name = "coDatabaseViews"
        Me.coDatabaseViews.OldName = ""
        Me.coDatabaseViews.PrimaryKey = False
        Me.coDatabaseViews.PrimaryKeyIndex = 0
        Me.coDatabaseViews.PrimayKeyList = False
        Me.coDatabaseViews.PrimayKeyListEmptyEntry = False
        Me.coDatabaseViews.ReadOnly = False
        Me.coDatabaseViews.ReducedEditable = False
        Me.coDatabaseViews.ShowHelp = False
        Me.coDatabaseViews.Size = New System.Drawing.Size(277, 21)
        Me.coDatabaseViews.SqlStatement = Nothing
        Me.coDatabaseViews.TabIndex = 29
        Me.coDatabaseViews.TextOnlyEditable = False
        Me.coDatabaseViews.ToolTipText = ""
        '
        'lbDatabaseViews
        '
        Me.lbDatabaseViews.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseViews.Editable = False
        Me.lbDatabaseViews.FitToGrid = False
        Me.lbDatabaseViews.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseViews.FixLanguage = False
        Me.lbDatabaseViews.Glass = False
        Me.lbDatabaseViews.Heading = False
        Me.lbDatabaseViews.HelpKeyword = Nothing
        Me.lbDatabaseViews.HelpNamespace = Nothing
        Me.lbDatabaseViews.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseViews.HelpString = Nothing
        Me.lbDatabaseViews.Location = New System.Drawing.Point(428, 258)
        Me.lbDatabaseViews.Mark = False
        Me.lbDatabaseViews.Name = "lbDatabaseViews"
        Me.lbDatabaseViews.ReducedEditable = False
        Me.lbDatabaseViews.ShowHelp = False
        Me.lbDatabaseViews.Size = New System.Drawing.Size(93, 16)
        Me.lbDatabaseViews.TabIndex = 28
        Me.lbDatabaseViews.Text = "Sichten"
        Me.lbDatabaseViews.TextOnlyEditable = False
        '
        'coDatabaseTables
        '
        Me.coDatabaseTables.AutoCompleteInList = False
        Me.coDatabaseTables.Code = Nothing
        Me.coDatabaseTables.DropDownListAlternativeDrawMode = False
        Me.coDatabaseTables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDatabaseTables.Editable = False
        Me.coDatabaseTables.FitToGrid = False
        Me.coDatabaseTables.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDatabaseTables.FixLanguage = False
        Me.coDatabaseTables.HelpKeyword = Nothing
        Me.coDatabaseTables.HelpNamespace = Nothing
        Me.coDatabaseTables.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDatabaseTables.HelpString = Nothing
        Me.coDatabaseTables.LanguageBox = False
        Me.coDatabaseTables.Location = New System.Drawing.Point(133, 253)
        Me.coDatabaseTables.Mark = False
        Me.coDatabaseTables.Name = "coDatabaseTables"
        Me.coDatabaseTables.OldName = ""
        Me.coDatabaseTables.PrimaryKey = False
        Me.coDatabaseTables.PrimaryKeyIndex = 0
        Me.coDatabaseTables.PrimayKeyList = False
        Me.coDatabaseTables.PrimayKeyListEmptyEntry = False
        Me.coDatabaseTables.ReadOnly = False
        Me.coDatabaseTables.ReducedEditable = False
        Me.coDatabaseTables.ShowHelp = False
        Me.coDatabaseTables.Size = New System.Drawing.Size(279, 21)
        Me.coDatabaseTables.SqlStatement = Nothing
        Me.coDatabaseTables.TabIndex = 27
        Me.coDatabaseTables.TextOnlyEditable = False
        Me.coDatabaseTables.ToolTipText = ""
        '
        'lbDatabaseTables
        '
        Me.lbDatabaseTables.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseTables.Editable = False
        Me.lbDatabaseTables.FitToGrid = False
        Me.lbDatabaseTables.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseTables.FixLanguage = False
        Me.lbDatabaseTables.Glass = False
        Me.lbDatabaseTables.Heading = False
        Me.lbDatabaseTables.HelpKeyword = Nothing
        Me.lbDatabaseTables.HelpNamespace = Nothing
        Me.lbDatabaseTables.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseTables.HelpString = Nothing
        Me.lbDatabaseTables.Location = New System.Drawing.Point(6, 258)
        Me.lbDatabaseTables.Mark = False
        Me.lbDatabaseTables.Name = "lbDatabaseTables"
        Me.lbDatabaseTables.ReducedEditable = False
        Me.lbDatabaseTables.ShowHelp = False
        Me.lbDatabaseTables.Size = New System.Drawing.Size(93, 16)
        Me.lbDatabaseTables.TabIndex = 26
        Me.lbDatabaseTables.Text = "Tabellen"
        Me.lbDatabaseTables.TextOnlyEditable = False
        '
        'dfDatabaseViewsCount
        '
        Me.dfDatabaseViewsCount.AutoTime = False
        Me.dfDatabaseViewsCount.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseViewsCount.Code = Nothing
        Me.dfDatabaseViewsCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseViewsCount.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDatabaseViewsCount.Editable = False
        Me.dfDatabaseViewsCount.ErrorProvider = True
        Me.dfDatabaseViewsCount.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDatabaseViewsCount.FitToGrid = False
        Me.dfDatabaseViewsCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseViewsCount.FixLanguage = False
        Me.dfDatabaseViewsCount.Format = ""
        Me.dfDatabaseViewsCount.HelpKeyword = Nothing
        Me.dfDatabaseViewsCount.HelpNamespace = Nothing
        Me.dfDatabaseViewsCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseViewsCount.HelpString = Nothing
        Me.dfDatabaseViewsCount.Location = New System.Drawing.Point(557, 227)
        Me.dfDatabaseViewsCount.Mark = False
        Me.dfDatabaseViewsCount.Mask = ""
        Me.dfDatabaseViewsCount.MaxValue = 0.0R
        Me.dfDatabaseViewsCount.MinValue = 0.0R
        Me.dfDatabaseViewsCount.Name = "dfDatabaseViewsCount"
        Me.dfDatabaseViewsCount.OldName = ""
        Me.dfDatabaseViewsCount.PrimaryKey = False
        Me.dfDatabaseViewsCount.PrimaryKeyIndex = 0
        Me.dfDatabaseViewsCount.ReadOnly = True
        Me.dfDatabaseViewsCount.ReadOnlyField = True
        Me.dfDatabaseViewsCount.ReducedEditable = False
        Me.dfDatabaseViewsCount.ShowHelp = False
        Me.dfDatabaseViewsCount.Size = New System.Drawing.Size(277, 20)
        Me.dfDatabaseViewsCount.SubMask = ""
        Me.dfDatabaseViewsCount.TabIndex = 25
        Me.dfDatabaseViewsCount.TabStop = False
        Me.dfDatabaseViewsCount.TextOnlyEditable = False
        Me.dfDatabaseViewsCount.ToolTipText = ""
        Me.dfDatabaseViewsCount.Valence = 0
        Me.dfDatabaseViewsCount.Value = ""
        '
        'lbDatabaseTableCount
        '
        Me.lbDatabaseTableCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseTableCount.Editable = False
        Me.lbDatabaseTableCount.FitToGrid = False
        Me.lbDatabaseTableCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseTableCount.FixLanguage = False
        Me.lbDatabaseTableCount.Glass = False
        Me.lbDatabaseTableCount.Heading = False
        Me.lbDatabaseTableCount.HelpKeyword = Nothing
        Me.lbDatabaseTableCount.HelpNamespace = Nothing
        Me.lbDatabaseTableCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseTableCount.HelpString = Nothing
        Me.lbDatabaseTableCount.Location = New System.Drawing.Point(6, 229)
        Me.lbDatabaseTableCount.Mark = False
        Me.lbDatabaseTableCount.Name = "lbDatabaseTableCount"
        Me.lbDatabaseTableCount.ReducedEditable = False
        Me.lbDatabaseTableCount.ShowHelp = False
        Me.lbDatabaseTableCount.Size = New System.Drawing.Size(123, 16)
        Me.lbDatabaseTableCount.TabIndex = 22
        Me.lbDatabaseTableCount.Text = "Anzahl Tabellen"
        Me.lbDatabaseTableCount.TextOnlyEditable = False
        '
        'lbDatabaseViewsCount
        '
        Me.lbDatabaseViewsCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseViewsCount.Editable = False
        Me.lbDatabaseViewsCount.FitToGrid = False
        Me.lbDatabaseViewsCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseViewsCount.FixLanguage = False
        Me.lbDatabaseViewsCount.Glass = False
        Me.lbDatabaseViewsCount.Heading = False
        Me.lbDatabaseViewsCount.HelpKeyword = Nothing
        Me.lbDatabaseViewsCount.HelpNamespace = Nothing
        Me.lbDatabaseViewsCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseViewsCount.HelpString = Nothing
        Me.lbDatabaseViewsCount.Location = New System.Drawing.Point(428, 229)
        Me.lbDatabaseViewsCount.Mark = False
        Me.lbDatabaseViewsCount.Name = "lbDatabaseViewsCount"
        Me.lbDatabaseViewsCount.ReducedEditable = False
        Me.lbDatabaseViewsCount.ShowHelp = False
        Me.lbDatabaseViewsCount.Size = New System.Drawing.Size(121, 16)
        Me.lbDatabaseViewsCount.TabIndex = 24
        Me.lbDatabaseViewsCount.Text = "Anzahl Sichten"
        Me.lbDatabaseViewsCount.TextOnlyEditable = False
        '
        'dfDatabaseTableCount
        '
        Me.dfDatabaseTableCount.AutoTime = False
        Me.dfDatabaseTableCount.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseTableCount.Code = Nothing
        Me.dfDatabaseTableCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseTableCount.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDatabaseTableCount.Editable = False
        Me.dfDatabaseTableCount.ErrorProvider = True
        Me.dfDatabaseTableCount.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDatabaseTableCount.FitToGrid = False
        Me.dfDatabaseTableCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseTableCount.FixLanguage = False
        Me.dfDatabaseTableCount.Format = ""
        Me.dfDatabaseTableCount.HelpKeyword = Nothing
        Me.dfDatabaseTableCount.HelpNamespace = Nothing
        Me.dfDatabaseTableCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseTableCount.HelpString = Nothing
        Me.dfDatabaseTableCount.Location = New System.Drawing.Point(133, 227)
        Me.dfDatabaseTableCount.Mark = False
        Me.dfDatabaseTableCount.Mask = ""
        Me.dfDatabaseTableCount.MaxValue = 0.0R
        Me.dfDatabaseTableCount.MinValue = 0.0R
        Me.dfDatabaseTableCount.Name = "dfDatabaseTableCount"
        Me.dfDatabaseTableCount.OldName = ""
        Me.dfDatabaseTableCount.PrimaryKey = False
        Me.dfDatabaseTableCount.PrimaryKeyIndex = 0
        Me.dfDatabaseTableCount.ReadOnly = True
        Me.dfDatabaseTableCount.ReadOnlyField = True
        Me.dfDatabaseTableCount.ReducedEditable = False
        Me.dfDatabaseTableCount.ShowHelp = False
        Me.dfDatabaseTableCount.Size = New System.Drawing.Size(279, 20)
        Me.dfDatabaseTableCount.SubMask = ""
        Me.dfDatabaseTableCount.TabIndex = 23
        Me.dfDatabaseTableCount.TabStop = False
        Me.dfDatabaseTableCount.TextOnlyEditable = False
        Me.dfDatabaseTableCount.ToolTipText = ""
        Me.dfDatabaseTableCount.Valence = 0
        Me.dfDatabaseTableCount.Value = ""
        '
        'dfDatabaseLogCreateDate
        '
        Me.dfDatabaseLogCreateDate.AutoTime = False
        Me.dfDatabaseLogCreateDate.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseLogCreateDate.Code = Nothing
        Me.dfDatabaseLogCreateDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseLogCreateDate.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDatabaseLogCreateDate.Editable = False
        Me.dfDatabaseLogCreateDate.ErrorProvider = True
        Me.dfDatabaseLogCreateDate.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDatabaseLogCreateDate.FitToGrid = False
        Me.dfDatabaseLogCreateDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseLogCreateDate.FixLanguage = False
        Me.dfDatabaseLogCreateDate.Format = ""
        Me.dfDatabaseLogCreateDate.HelpKeyword = Nothing
        Me.dfDatabaseLogCreateDate.HelpNamespace = Nothing
        Me.dfDatabaseLogCreateDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseLogCreateDate.HelpString = Nothing
        Me.dfDatabaseLogCreateDate.Location = New System.Drawing.Point(557, 201)
        Me.dfDatabaseLogCreateDate.Mark = False
        Me.dfDatabaseLogCreateDate.Mask = ""
        Me.dfDatabaseLogCreateDate.MaxValue = 0.0R
        Me.dfDatabaseLogCreateDate.MinValue = 0.0R
        Me.dfDatabaseLogCreateDate.Name = "dfDatabaseLogCreateDate"
        Me.dfDatabaseLogCreateDate.OldName = ""
        Me.dfDatabaseLogCreateDate.PrimaryKey = False
        Me.dfDatabaseLogCreateDate.PrimaryKeyIndex = 0
        Me.dfDatabaseLogCreateDate.ReadOnly = True
        Me.dfDatabaseLogCreateDate.ReadOnlyField = True
        Me.dfDatabaseLogCreateDate.ReducedEditable = False
        Me.dfDatabaseLogCreateDate.ShowHelp = False
        Me.dfDatabaseLogCreateDate.Size = New System.Drawing.Size(277, 20)
        Me.dfDatabaseLogCreateDate.SubMask = ""
        Me.dfDatabaseLogCreateDate.TabIndex = 21
        Me.dfDatabaseLogCreateDate.TabStop = False
        Me.dfDatabaseLogCreateDate.TextOnlyEditable = False
        Me.dfDatabaseLogCreateDate.ToolTipText = ""
        Me.dfDatabaseLogCreateDate.Valence = 0
        Me.dfDatabaseLogCreateDate.Value = ""
        '
        'lbDatabaseLogSize
        '
        Me.lbDatabaseLogSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseLogSize.Editable = False
        Me.lbDatabaseLogSize.FitToGrid = False
        Me.lbDatabaseLogSize.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseLogSize.FixLanguage = False
        Me.lbDatabaseLogSize.Glass = False
        Me.lbDatabaseLogSize.Heading = False
        Me.lbDatabaseLogSize.HelpKeyword = Nothing
        Me.lbDatabaseLogSize.HelpNamespace = Nothing
        Me.lbDatabaseLogSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseLogSize.HelpString = Nothing
        Me.lbDatabaseLogSize.Location = New System.Drawing.Point(6, 203)
        Me.lbDatabaseLogSize.Mark = False
        Me.lbDatabaseLogSize.Name = "lbDatabaseLogSize"
        Me.lbDatabaseLogSize.ReducedEditable = False
        Me.lbDatabaseLogSize.ShowHelp = False
        Me.lbDatabaseLogSize.Size = New System.Drawing.Size(123, 16)
        Me.lbDatabaseLogSize.TabIndex = 18
        Me.lbDatabaseLogSize.Text = "Dateigröße"
        Me.lbDatabaseLogSize.TextOnlyEditable = False
        '
        'lbDatabaseLogCreateDate
        '
        Me.lbDatabaseLogCreateDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseLogCreateDate.Editable = False
        Me.lbDatabaseLogCreateDate.FitToGrid = False
        Me.lbDatabaseLogCreateDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseLogCreateDate.FixLanguage = False
        Me.lbDatabaseLogCreateDate.Glass = False
        Me.lbDatabaseLogCreateDate.Heading = False
        Me.lbDatabaseLogCreateDate.HelpKeyword = Nothing
        Me.lbDatabaseLogCreateDate.HelpNamespace = Nothing
        Me.lbDatabaseLogCreateDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseLogCreateDate.HelpString = Nothing
        Me.lbDatabaseLogCreateDate.Location = New System.Drawing.Point(428, 203)
        Me.lbDatabaseLogCreateDate.Mark = False
        Me.lbDatabaseLogCreateDate.Name = "lbDatabaseLogCreateDate"
        Me.lbDatabaseLogCreateDate.ReducedEditable = False
        Me.lbDatabaseLogCreateDate.ShowHelp = False
        Me.lbDatabaseLogCreateDate.Size = New System.Drawing.Size(121, 16)
        Me.lbDatabaseLogCreateDate.TabIndex = 20
        Me.lbDatabaseLogCreateDate.Text = "Erstelldatum"
        Me.lbDatabaseLogCreateDate.TextOnlyEditable = False
        '
        'dfDatabaseLogSize
        '
        Me.dfDatabaseLogSize.AutoTime = False
        Me.dfDatabaseLogSize.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseLogSize.Code = Nothing
        Me.dfDatabaseLogSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseLogSize.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDatabaseLogSize.Editable = False
        Me.dfDatabaseLogSize.ErrorProvider = True
        Me.dfDatabaseLogSize.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDatabaseLogSize.FitToGrid = False
        Me.dfDatabaseLogSize.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseLogSize.FixLanguage = False
        Me.dfDatabaseLogSize.Format = ""
        Me.dfDatabaseLogSize.HelpKeyword = Nothing
        Me.dfDatabaseLogSize.HelpNamespace = Nothing
        Me.dfDatabaseLogSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseLogSize.HelpString = Nothing
        Me.dfDatabaseLogSize.Location = New System.Drawing.Point(133, 201)
        Me.dfDatabaseLogSize.Mark = False
        Me.dfDatabaseLogSize.Mask = ""
        Me.dfDatabaseLogSize.MaxValue = 0.0R
        Me.dfDatabaseLogSize.MinValue = 0.0R
        Me.dfDatabaseLogSize.Name = "dfDatabaseLogSize"
        Me.dfDatabaseLogSize.OldName = ""
        Me.dfDatabaseLogSize.PrimaryKey = False
        Me.dfDatabaseLogSize.PrimaryKeyIndex = 0
        Me.dfDatabaseLogSize.ReadOnly = True
        Me.dfDatabaseLogSize.ReadOnlyField = True
        Me.dfDatabaseLogSize.ReducedEditable = False
        Me.dfDatabaseLogSize.ShowHelp = False
        Me.dfDatabaseLogSize.Size = New System.Drawing.Size(279, 20)
        Me.dfDatabaseLogSize.SubMask = ""
        Me.dfDatabaseLogSize.TabIndex = 19
        Me.dfDatabaseLogSize.TabStop = False
        Me.dfDatabaseLogSize.TextOnlyEditable = False
        Me.dfDatabaseLogSize.ToolTipText = ""
        Me.dfDatabaseLogSize.Valence = 0
        Me.dfDatabaseLogSize.Value = ""
        '
        'dfDatabaseCreateDate
        '
        Me.dfDatabaseCreateDate.AutoTime = False
        Me.dfDatabaseCreateDate.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseCreateDate.Code = Nothing
        Me.dfDatabaseCreateDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseCreateDate.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDatabaseCreateDate.Editable = False
        Me.dfDatabaseCreateDate.ErrorProvider = True
        Me.dfDatabaseCreateDate.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDatabaseCreateDate.FitToGrid = False
        Me.dfDatabaseCreateDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseCreateDate.FixLanguage = False
        Me.dfDatabaseCreateDate.Format = ""
        Me.dfDatabaseCreateDate.HelpKeyword = Nothing
        Me.dfDatabaseCreateDate.HelpNamespace = Nothing
        Me.dfDatabaseCreateDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseCreateDate.HelpString = Nothing
        Me.dfDatabaseCreateDate.Location = New System.Drawing.Point(557, 126)
        Me.dfDatabaseCreateDate.Mark = False
        Me.dfDatabaseCreateDate.Mask = ""
        Me.dfDatabaseCreateDate.MaxValue = 0.0R
        Me.dfDatabaseCreateDate.MinValue = 0.0R
        Me.dfDatabaseCreateDate.Name = "dfDatabaseCreateDate"
        Me.dfDatabaseCreateDate.OldName = ""
        Me.dfDatabaseCreateDate.PrimaryKey = False
        Me.dfDatabaseCreateDate.PrimaryKeyIndex = 0
        Me.dfDatabaseCreateDate.ReadOnly = True
        Me.dfDatabaseCreateDate.ReadOnlyField = True
        Me.dfDatabaseCreateDate.ReducedEditable = False
        Me.dfDatabaseCreateDate.ShowHelp = False
        Me.dfDatabaseCreateDate.Size = New System.Drawing.Size(277, 20)
        Me.dfDatabaseCreateDate.SubMask = ""
        Me.dfDatabaseCreateDate.TabIndex = 15
        Me.dfDatabaseCreateDate.TabStop = False
        Me.dfDatabaseCreateDate.TextOnlyEditable = False
        Me.dfDatabaseCreateDate.ToolTipText = ""
        Me.dfDatabaseCreateDate.Valence = 0
        Me.dfDatabaseCreateDate.Value = ""
        '
        'lbDatabaseSize
        '
        Me.lbDatabaseSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseSize.Editable = False
        Me.lbDatabaseSize.FitToGrid = False
        Me.lbDatabaseSize.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseSize.FixLanguage = False
        Me.lbDatabaseSize.Glass = False
        Me.lbDatabaseSize.Heading = False
        Me.lbDatabaseSize.HelpKeyword = Nothing
        Me.lbDatabaseSize.HelpNamespace = Nothing
        Me.lbDatabaseSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseSize.HelpString = Nothing
        Me.lbDatabaseSize.Location = New System.Drawing.Point(6, 128)
        Me.lbDatabaseSize.Mark = False
        Me.lbDatabaseSize.Name = "lbDatabaseSize"
        Me.lbDatabaseSize.ReducedEditable = False
        Me.lbDatabaseSize.ShowHelp = False
        Me.lbDatabaseSize.Size = New System.Drawing.Size(123, 16)
        Me.lbDatabaseSize.TabIndex = 12
        Me.lbDatabaseSize.Text = "Dateigröße"
        Me.lbDatabaseSize.TextOnlyEditable = False
        '
        'lbDatabaseCreateDate
        '
        Me.lbDatabaseCreateDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseCreateDate.Editable = False
        Me.lbDatabaseCreateDate.FitToGrid = False
        Me.lbDatabaseCreateDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseCreateDate.FixLanguage = False
        Me.lbDatabaseCreateDate.Glass = False
        Me.lbDatabaseCreateDate.Heading = False
        Me.lbDatabaseCreateDate.HelpKeyword = Nothing
        Me.lbDatabaseCreateDate.HelpNamespace = Nothing
        Me.lbDatabaseCreateDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseCreateDate.HelpString = Nothing
        Me.lbDatabaseCreateDate.Location = New System.Drawing.Point(428, 128)
        Me.lbDatabaseCreateDate.Mark = False
        Me.lbDatabaseCreateDate.Name = "lbDatabaseCreateDate"
        Me.lbDatabaseCreateDate.ReducedEditable = False
        Me.lbDatabaseCreateDate.ShowHelp = False
        Me.lbDatabaseCreateDate.Size = New System.Drawing.Size(121, 16)
        Me.lbDatabaseCreateDate.TabIndex = 14
        Me.lbDatabaseCreateDate.Text = "Erstelldatum"
        Me.lbDatabaseCreateDate.TextOnlyEditable = False
        '
        'dfDatabaseSize
        '
        Me.dfDatabaseSize.AutoTime = False
        Me.dfDatabaseSize.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseSize.Code = Nothing
        Me.dfDatabaseSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseSize.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDatabaseSize.Editable = False
        Me.dfDatabaseSize.ErrorProvider = True
        Me.dfDatabaseSize.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDatabaseSize.FitToGrid = False
        Me.dfDatabaseSize.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseSize.FixLanguage = False
        Me.dfDatabaseSize.Format = ""
        Me.dfDatabaseSize.HelpKeyword = Nothing
        Me.dfDatabaseSize.HelpNamespace = Nothing
        Me.dfDatabaseSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseSize.HelpString = Nothing
        Me.dfDatabaseSize.Location = New System.Drawing.Point(133, 126)
        Me.dfDatabaseSize.Mark = False
        Me.dfDatabaseSize.Mask = ""
        Me.dfDatabaseSize.MaxValue = 0.0R
        Me.dfDatabaseSize.MinValue = 0.0R
        Me.dfDatabaseSize.Name = "dfDatabaseSize"
        Me.dfDatabaseSize.OldName = ""
        Me.dfDatabaseSize.PrimaryKey = False
        Me.dfDatabaseSize.PrimaryKeyIndex = 0
        Me.dfDatabaseSize.ReadOnly = True
        Me.dfDatabaseSize.ReadOnlyField = True
        Me.dfDatabaseSize.ReducedEditable = False
        Me.dfDatabaseSize.ShowHelp = False
        Me.dfDatabaseSize.Size = New System.Drawing.Size(279, 20)
        Me.dfDatabaseSize.SubMask = ""
        Me.dfDatabaseSize.TabIndex = 13
        Me.dfDatabaseSize.TabStop = False
        Me.dfDatabaseSize.TextOnlyEditable = False
        Me.dfDatabaseSize.ToolTipText = ""
        Me.dfDatabaseSize.Valence = 0
        Me.dfDatabaseSize.Value = ""
        '
        'dfDatabaseLogFile
        '
        Me.dfDatabaseLogFile.AutoTime = False
        Me.dfDatabaseLogFile.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseLogFile.Code = Nothing
        Me.dfDatabaseLogFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseLogFile.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDatabaseLogFile.Editable = False
        Me.dfDatabaseLogFile.ErrorProvider = True
        Me.dfDatabaseLogFile.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDatabaseLogFile.FitToGrid = False
        Me.dfDatabaseLogFile.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseLogFile.FixLanguage = False
        Me.dfDatabaseLogFile.Format = ""
        Me.dfDatabaseLogFile.HelpKeyword = Nothing
        Me.dfDatabaseLogFile.HelpNamespace = Nothing
        Me.dfDatabaseLogFile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseLogFile.HelpString = Nothing
        Me.dfDatabaseLogFile.Location = New System.Drawing.Point(133, 175)
        Me.dfDatabaseLogFile.Mark = False
        Me.dfDatabaseLogFile.Mask = ""
        Me.dfDatabaseLogFile.MaxValue = 0.0R
        Me.dfDatabaseLogFile.MinValue = 0.0R
        Me.dfDatabaseLogFile.Name = "dfDatabaseLogFile"
        Me.dfDatabaseLogFile.OldName = ""
        Me.dfDatabaseLogFile.PrimaryKey = False
        Me.dfDatabaseLogFile.PrimaryKeyIndex = 0
        Me.dfDatabaseLogFile.ReadOnly = True
        Me.dfDatabaseLogFile.ReadOnlyField = True
        Me.dfDatabaseLogFile.ReducedEditable = False
        Me.dfDatabaseLogFile.ShowHelp = False
        Me.dfDatabaseLogFile.Size = New System.Drawing.Size(701, 20)
        Me.dfDatabaseLogFile.SubMask = ""
        Me.dfDatabaseLogFile.TabIndex = 17
        Me.dfDatabaseLogFile.TabStop = False
        Me.dfDatabaseLogFile.TextOnlyEditable = False
        Me.dfDatabaseLogFile.ToolTipText = ""
        Me.dfDatabaseLogFile.Valence = 0
        Me.dfDatabaseLogFile.Value = ""
        '
        'lbDatabaseLog
        '
        Me.lbDatabaseLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseLog.Editable = False
        Me.lbDatabaseLog.FitToGrid = False
        Me.lbDatabaseLog.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseLog.FixLanguage = False
        Me.lbDatabaseLog.Glass = False
        Me.lbDatabaseLog.Heading = False
        Me.lbDatabaseLog.HelpKeyword = Nothing
        Me.lbDatabaseLog.HelpNamespace = Nothing
        Me.lbDatabaseLog.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseLog.HelpString = Nothing
        Me.lbDatabaseLog.Location = New System.Drawing.Point(6, 177)
        Me.lbDatabaseLog.Mark = False
        Me.lbDatabaseLog.Name = "lbDatabaseLog"
        Me.lbDatabaseLog.ReducedEditable = False
        Me.lbDatabaseLog.ShowHelp = False
        Me.lbDatabaseLog.Size = New System.Drawing.Size(123, 16)
        Me.lbDatabaseLog.TabIndex = 16
        Me.lbDatabaseLog.Text = "Protokolldatei"
        Me.lbDatabaseLog.TextOnlyEditable = False
        '
        'cbODBC
        '
        Me.cbODBC.AutoCheck = False
        Me.cbODBC.AutoSize = True
        Me.cbODBC.Code = Nothing
        Me.cbODBC.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbODBC.Editable = False
        Me.cbODBC.FitToGrid = False
        Me.cbODBC.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbODBC.FixLanguage = False
        Me.cbODBC.Glass = False
        Me.cbODBC.HelpKeyword = Nothing
        Me.cbODBC.HelpNamespace = Nothing
        Me.cbODBC.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbODBC.HelpString = Nothing
        Me.cbODBC.Location = New System.Drawing.Point(397, 51)
        Me.cbODBC.Mark = False
        Me.cbODBC.Name = "cbODBC"
        Me.cbODBC.OldName = ""
        Me.cbODBC.ReducedEditable = False
        Me.cbODBC.ShowHelp = False
        Me.cbODBC.Size = New System.Drawing.Size(15, 14)
        Me.cbODBC.TabIndex = 7
        Me.cbODBC.TextOnlyEditable = False
        Me.cbODBC.ToolTipText = ""
        Me.cbODBC.UseVisualStyleBackColor = True
        '
        'lbODBC
        '
        Me.lbODBC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbODBC.Editable = False
        Me.lbODBC.FitToGrid = False
        Me.lbODBC.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbODBC.FixLanguage = False
        Me.lbODBC.Glass = False
        Me.lbODBC.Heading = False
        Me.lbODBC.HelpKeyword = Nothing
        Me.lbODBC.HelpNamespace = Nothing
        Me.lbODBC.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbODBC.HelpString = Nothing
        Me.lbODBC.Location = New System.Drawing.Point(224, 50)
        Me.lbODBC.Mark = False
        Me.lbODBC.Name = "lbODBC"
        Me.lbODBC.ReducedEditable = False
        Me.lbODBC.ShowHelp = False
        Me.lbODBC.Size = New System.Drawing.Size(123, 16)
        Me.lbODBC.TabIndex = 6
        Me.lbODBC.Text = "ODBC-Treiber"
        Me.lbODBC.TextOnlyEditable = False
        '
        'cbNetProvider
        '
        Me.cbNetProvider.AutoCheck = False
        Me.cbNetProvider.AutoSize = True
        Me.cbNetProvider.Code = Nothing
        Me.cbNetProvider.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbNetProvider.Editable = False
        Me.cbNetProvider.FitToGrid = False
        Me.cbNetProvider.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbNetProvider.FixLanguage = False
        Me.cbNetProvider.Glass = False
        Me.cbNetProvider.HelpKeyword = Nothing
        Me.cbNetProvider.HelpNamespace = Nothing
        Me.cbNetProvider.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbNetProvider.HelpString = Nothing
        Me.cbNetProvider.Location = New System.Drawing.Point(133, 51)
        Me.cbNetProvider.Mark = False
        Me.cbNetProvider.Name = "cbNetProvider"
        Me.cbNetProvider.OldName = ""
        Me.cbNetProvider.ReducedEditable = False
        Me.cbNetProvider.ShowHelp = False
        Me.cbNetProvider.Size = New System.Drawing.Size(15, 14)
        Me.cbNetProvider.TabIndex = 5
        Me.cbNetProvider.TextOnlyEditable = False
        Me.cbNetProvider.ToolTipText = ""
        Me.cbNetProvider.UseVisualStyleBackColor = True
        '
        'lbNetProvider
        '
        Me.lbNetProvider.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetProvider.Editable = False
        Me.lbNetProvider.FitToGrid = False
        Me.lbNetProvider.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetProvider.FixLanguage = False
        Me.lbNetProvider.Glass = False
        Me.lbNetProvider.Heading = False
        Me.lbNetProvider.HelpKeyword = Nothing
        Me.lbNetProvider.HelpNamespace = Nothing
        Me.lbNetProvider.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetProvider.HelpString = Nothing
        Me.lbNetProvider.Location = New System.Drawing.Point(6, 50)
        Me.lbNetProvider.Mark = False
        Me.lbNetProvider.Name = "lbNetProvider"
        Me.lbNetProvider.ReducedEditable = False
        Me.lbNetProvider.ShowHelp = False
        Me.lbNetProvider.Size = New System.Drawing.Size(123, 16)
        Me.lbNetProvider.TabIndex = 4
        Me.lbNetProvider.Text = ".Net-Treiber"
        Me.lbNetProvider.TextOnlyEditable = False
        '
        'dfDataSource
        '
        Me.dfDataSource.AutoTime = False
        Me.dfDataSource.BackColor = System.Drawing.SystemColors.Control
        Me.dfDataSource.Code = Nothing
        Me.dfDataSource.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDataSource.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDataSource.Editable = False
        Me.dfDataSource.ErrorProvider = True
        Me.dfDataSource.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDataSource.FitToGrid = False
        Me.dfDataSource.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDataSource.FixLanguage = False
        Me.dfDataSource.Format = ""
        Me.dfDataSource.HelpKeyword = Nothing
        Me.dfDataSource.HelpNamespace = Nothing
        Me.dfDataSource.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDataSource.HelpString = Nothing
        Me.dfDataSource.Location = New System.Drawing.Point(133, 100)
        Me.dfDataSource.Mark = False
        Me.dfDataSource.Mask = ""
        Me.dfDataSource.MaxValue = 0.0R
        Me.dfDataSource.MinValue = 0.0R
        Me.dfDataSource.Name = "dfDataSource"
        Me.dfDataSource.OldName = ""
        Me.dfDataSource.PrimaryKey = False
        Me.dfDataSource.PrimaryKeyIndex = 0
        Me.dfDataSource.ReadOnly = True
        Me.dfDataSource.ReadOnlyField = True
        Me.dfDataSource.ReducedEditable = False
        Me.dfDataSource.ShowHelp = False
        Me.dfDataSource.Size = New System.Drawing.Size(701, 20)
        Me.dfDataSource.SubMask = ""
        Me.dfDataSource.TabIndex = 11
        Me.dfDataSource.TabStop = False
        Me.dfDataSource.TextOnlyEditable = False
        Me.dfDataSource.ToolTipText = ""
        Me.dfDataSource.Valence = 0
        Me.dfDataSource.Value = ""
        '
        'lbDataSource
        '
        Me.lbDataSource.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDataSource.Editable = False
        Me.lbDataSource.FitToGrid = False
        Me.lbDataSource.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDataSource.FixLanguage = False
        Me.lbDataSource.Glass = False
        Me.lbDataSource.Heading = False
        Me.lbDataSource.HelpKeyword = Nothing
        Me.lbDataSource.HelpNamespace = Nothing
        Me.lbDataSource.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDataSource.HelpString = Nothing
        Me.lbDataSource.Location = New System.Drawing.Point(6, 102)
        Me.lbDataSource.Mark = False
        Me.lbDataSource.Name = "lbDataSource"
        Me.lbDataSource.ReducedEditable = False
        Me.lbDataSource.ShowHelp = False
        Me.lbDataSource.Size = New System.Drawing.Size(123, 16)
        Me.lbDataSource.TabIndex = 10
        Me.lbDataSource.Text = "Datenbankdatei"
        Me.lbDataSource.TextOnlyEditable = False
        '
        'lbDatabaseName
        '
        Me.lbDatabaseName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseName.Editable = False
        Me.lbDatabaseName.FitToGrid = False
        Me.lbDatabaseName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseName.FixLanguage = False
        Me.lbDatabaseName.Glass = False
        Me.lbDatabaseName.Heading = False
        Me.lbDatabaseName.HelpKeyword = Nothing
        Me.lbDatabaseName.HelpNamespace = Nothing
        Me.lbDatabaseName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseName.HelpString = Nothing
        Me.lbDatabaseName.Location = New System.Drawing.Point(428, 76)
        Me.lbDatabaseName.Mark = False
        Me.lbDatabaseName.Name = "lbDatabaseName"
        Me.lbDatabaseName.ReducedEditable = False
        Me.lbDatabaseName.ShowHelp = False
        Me.lbDatabaseName.Size = New System.Drawing.Size(123, 16)
        Me.lbDatabaseName.TabIndex = 8
        Me.lbDatabaseName.Text = "Datenbankname"
        Me.lbDatabaseName.TextOnlyEditable = False
        '
        'dfDatabaseName
        '
        Me.dfDatabaseName.AutoTime = False
        Me.dfDatabaseName.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseName.Code = Nothing
        Me.dfDatabaseName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseName.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDatabaseName.Editable = False
        Me.dfDatabaseName.ErrorProvider = True
        Me.dfDatabaseName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDatabaseName.FitToGrid = False
        Me.dfDatabaseName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseName.FixLanguage = False
        Me.dfDatabaseName.Format = ""
        Me.dfDatabaseName.HelpKeyword = Nothing
        Me.dfDatabaseName.HelpNamespace = Nothing
        Me.dfDatabaseName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseName.HelpString = Nothing
        Me.dfDatabaseName.Location = New System.Drawing.Point(557, 74)
        Me.dfDatabaseName.Mark = False
        Me.dfDatabaseName.Mask = ""
        Me.dfDatabaseName.MaxValue = 0.0R
        Me.dfDatabaseName.MinValue = 0.0R
        Me.dfDatabaseName.Name = "dfDatabaseName"
        Me.dfDatabaseName.OldName = ""
        Me.dfDatabaseName.PrimaryKey = False
        Me.dfDatabaseName.PrimaryKeyIndex = 0
        Me.dfDatabaseName.ReadOnly = True
    End Sub

End Class
