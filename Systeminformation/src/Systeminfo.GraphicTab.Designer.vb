Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'dfMonitorManufacturer
        '
        Me.dfMonitorManufacturer.Location = New System.Drawing.Point(557, 54)
        Me.dfMonitorManufacturer.Mark = False
        Me.dfMonitorManufacturer.Mask = ""
        Me.dfMonitorManufacturer.MaxValue = 0.0R
        Me.dfMonitorManufacturer.MinValue = 0.0R
        Me.dfMonitorManufacturer.Name = "dfMonitorManufacturer"
        Me.dfMonitorManufacturer.OldName = ""
        Me.dfMonitorManufacturer.PrimaryKey = False
        Me.dfMonitorManufacturer.PrimaryKeyIndex = 0
        Me.dfMonitorManufacturer.ReadOnly = True
        Me.dfMonitorManufacturer.ReadOnlyField = True
        Me.dfMonitorManufacturer.ReducedEditable = False
        Me.dfMonitorManufacturer.ShowHelp = False
        Me.dfMonitorManufacturer.Size = New System.Drawing.Size(277, 20)
        Me.dfMonitorManufacturer.SubMask = ""
        Me.dfMonitorManufacturer.TabIndex = 21
        Me.dfMonitorManufacturer.TabStop = False
        Me.dfMonitorManufacturer.TextOnlyEditable = False
        Me.dfMonitorManufacturer.ToolTipText = ""
        Me.dfMonitorManufacturer.Valence = 0
        Me.dfMonitorManufacturer.Value = ""
        '
        'lbMonitorManufacturer
        '
        Me.lbMonitorManufacturer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMonitorManufacturer.Editable = False
        Me.lbMonitorManufacturer.FitToGrid = False
        Me.lbMonitorManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMonitorManufacturer.FixLanguage = False
        Me.lbMonitorManufacturer.Glass = False
        Me.lbMonitorManufacturer.Heading = False
        Me.lbMonitorManufacturer.HelpKeyword = Nothing
        Me.lbMonitorManufacturer.HelpNamespace = Nothing
        Me.lbMonitorManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMonitorManufacturer.HelpString = Nothing
        Me.lbMonitorManufacturer.Location = New System.Drawing.Point(428, 57)
        Me.lbMonitorManufacturer.Mark = False
        Me.lbMonitorManufacturer.Name = "lbMonitorManufacturer"
        Me.lbMonitorManufacturer.ReducedEditable = False
        Me.lbMonitorManufacturer.ShowHelp = False
        Me.lbMonitorManufacturer.Size = New System.Drawing.Size(123, 16)
        Me.lbMonitorManufacturer.TabIndex = 20
        Me.lbMonitorManufacturer.Text = "Hersteller"
        Me.lbMonitorManufacturer.TextOnlyEditable = False
        '
        'dfMonitorType
        '
        Me.dfMonitorType.AutoTime = False
        Me.dfMonitorType.BackColor = System.Drawing.SystemColors.Control
        Me.dfMonitorType.Code = Nothing
        Me.dfMonitorType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMonitorType.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfMonitorType.Editable = False
        Me.dfMonitorType.ErrorProvider = True
        Me.dfMonitorType.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfMonitorType.FitToGrid = False
        Me.dfMonitorType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMonitorType.FixLanguage = False
        Me.dfMonitorType.Format = ""
        Me.dfMonitorType.HelpKeyword = Nothing
        Me.dfMonitorType.HelpNamespace = Nothing
        Me.dfMonitorType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMonitorType.HelpString = Nothing
        Me.dfMonitorType.Location = New System.Drawing.Point(133, 54)
        Me.dfMonitorType.Mark = False
        Me.dfMonitorType.Mask = ""
        Me.dfMonitorType.MaxValue = 0.0R
        Me.dfMonitorType.MinValue = 0.0R
        Me.dfMonitorType.Name = "dfMonitorType"
        Me.dfMonitorType.OldName = ""
        Me.dfMonitorType.PrimaryKey = False
        Me.dfMonitorType.PrimaryKeyIndex = 0
        Me.dfMonitorType.ReadOnly = True
        Me.dfMonitorType.ReadOnlyField = True
        Me.dfMonitorType.ReducedEditable = False
        Me.dfMonitorType.ShowHelp = False
        Me.dfMonitorType.Size = New System.Drawing.Size(277, 20)
        Me.dfMonitorType.SubMask = ""
        Me.dfMonitorType.TabIndex = 3
        Me.dfMonitorType.TabStop = False
        Me.dfMonitorType.TextOnlyEditable = False
        Me.dfMonitorType.ToolTipText = ""
        Me.dfMonitorType.Valence = 0
        Me.dfMonitorType.Value = ""
        '
        'lbMonitorType
        '
        Me.lbMonitorType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMonitorType.Editable = False
        Me.lbMonitorType.FitToGrid = False
        Me.lbMonitorType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMonitorType.FixLanguage = False
        Me.lbMonitorType.Glass = False
        Me.lbMonitorType.Heading = False
        Me.lbMonitorType.HelpKeyword = Nothing
        Me.lbMonitorType.HelpNamespace = Nothing
        Me.lbMonitorType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMonitorType.HelpString = Nothing
        Me.lbMonitorType.Location = New System.Drawing.Point(6, 57)
        Me.lbMonitorType.Mark = False
        Me.lbMonitorType.Name = "lbMonitorType"
        Me.lbMonitorType.ReducedEditable = False
        Me.lbMonitorType.ShowHelp = False
        Me.lbMonitorType.Size = New System.Drawing.Size(121, 16)
        Me.lbMonitorType.TabIndex = 2
        Me.lbMonitorType.Text = "Typ"
        Me.lbMonitorType.TextOnlyEditable = False
        '
        'dfMonitorDescription
        '
        Me.dfMonitorDescription.AutoTime = False
        Me.dfMonitorDescription.BackColor = System.Drawing.SystemColors.Control
        Me.dfMonitorDescription.Code = Nothing
        Me.dfMonitorDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMonitorDescription.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfMonitorDescription.Editable = False
        Me.dfMonitorDescription.ErrorProvider = True
        Me.dfMonitorDescription.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfMonitorDescription.FitToGrid = False
        Me.dfMonitorDescription.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMonitorDescription.FixLanguage = False
        Me.dfMonitorDescription.Format = ""
        Me.dfMonitorDescription.HelpKeyword = Nothing
        Me.dfMonitorDescription.HelpNamespace = Nothing
        Me.dfMonitorDescription.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMonitorDescription.HelpString = Nothing
        Me.dfMonitorDescription.Location = New System.Drawing.Point(557, 28)
        Me.dfMonitorDescription.Mark = False
        Me.dfMonitorDescription.Mask = ""
        Me.dfMonitorDescription.MaxValue = 0.0R
        Me.dfMonitorDescription.MinValue = 0.0R
        Me.dfMonitorDescription.Name = "dfMonitorDescription"
        Me.dfMonitorDescription.OldName = ""
        Me.dfMonitorDescription.PrimaryKey = False
        Me.dfMonitorDescription.PrimaryKeyIndex = 0
        Me.dfMonitorDescription.ReadOnly = True
        Me.dfMonitorDescription.ReadOnlyField = True
        Me.dfMonitorDescription.ReducedEditable = False
        Me.dfMonitorDescription.ShowHelp = False
        Me.dfMonitorDescription.Size = New System.Drawing.Size(277, 20)
        Me.dfMonitorDescription.SubMask = ""
        Me.dfMonitorDescription.TabIndex = 19
        Me.dfMonitorDescription.TabStop = False
        Me.dfMonitorDescription.TextOnlyEditable = False
        Me.dfMonitorDescription.ToolTipText = ""
        Me.dfMonitorDescription.Valence = 0
        Me.dfMonitorDescription.Value = ""
        '
        'lbMonitorDescription
        '
        Me.lbMonitorDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMonitorDescription.Editable = False
        Me.lbMonitorDescription.FitToGrid = False
        Me.lbMonitorDescription.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMonitorDescription.FixLanguage = False
        Me.lbMonitorDescription.Glass = False
        Me.lbMonitorDescription.Heading = False
        Me.lbMonitorDescription.HelpKeyword = Nothing
        Me.lbMonitorDescription.HelpNamespace = Nothing
        Me.lbMonitorDescription.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMonitorDescription.HelpString = Nothing
        Me.lbMonitorDescription.Location = New System.Drawing.Point(428, 31)
        Me.lbMonitorDescription.Mark = False
        Me.lbMonitorDescription.Name = "lbMonitorDescription"
        Me.lbMonitorDescription.ReducedEditable = False
        Me.lbMonitorDescription.ShowHelp = False
        Me.lbMonitorDescription.Size = New System.Drawing.Size(123, 16)
        Me.lbMonitorDescription.TabIndex = 18
        Me.lbMonitorDescription.Text = "Beschreibung"
        Me.lbMonitorDescription.TextOnlyEditable = False
        '
        'dfDisplayFormat
        '
        Me.dfDisplayFormat.AutoTime = False
        Me.dfDisplayFormat.BackColor = System.Drawing.SystemColors.Control
        Me.dfDisplayFormat.Code = Nothing
        Me.dfDisplayFormat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDisplayFormat.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDisplayFormat.Editable = False
        Me.dfDisplayFormat.ErrorProvider = True
        Me.dfDisplayFormat.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDisplayFormat.FitToGrid = False
        Me.dfDisplayFormat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDisplayFormat.FixLanguage = False
        Me.dfDisplayFormat.Format = ""
        Me.dfDisplayFormat.HelpKeyword = Nothing
        Me.dfDisplayFormat.HelpNamespace = Nothing
        Me.dfDisplayFormat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDisplayFormat.HelpString = Nothing
        Me.dfDisplayFormat.Location = New System.Drawing.Point(557, 106)
        Me.dfDisplayFormat.Mark = False
        Me.dfDisplayFormat.Mask = ""
        Me.dfDisplayFormat.MaxValue = 0.0R
        Me.dfDisplayFormat.MinValue = 0.0R
        Me.dfDisplayFormat.Name = "dfDisplayFormat"
        Me.dfDisplayFormat.OldName = ""
        Me.dfDisplayFormat.PrimaryKey = False
        Me.dfDisplayFormat.PrimaryKeyIndex = 0
        Me.dfDisplayFormat.ReadOnly = True
        Me.dfDisplayFormat.ReadOnlyField = True
        Me.dfDisplayFormat.ReducedEditable = False
        Me.dfDisplayFormat.ShowHelp = False
        Me.dfDisplayFormat.Size = New System.Drawing.Size(277, 20)
        Me.dfDisplayFormat.SubMask = ""
        Me.dfDisplayFormat.TabIndex = 25
        Me.dfDisplayFormat.TabStop = False
        Me.dfDisplayFormat.TextOnlyEditable = False
        Me.dfDisplayFormat.ToolTipText = ""
        Me.dfDisplayFormat.Valence = 0
        Me.dfDisplayFormat.Value = ""
        '
        'lbDisplayFormat
        '
        Me.lbDisplayFormat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDisplayFormat.Editable = False
        Me.lbDisplayFormat.FitToGrid = False
        Me.lbDisplayFormat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDisplayFormat.FixLanguage = False
        Me.lbDisplayFormat.Glass = False
        Me.lbDisplayFormat.Heading = False
        Me.lbDisplayFormat.HelpKeyword = Nothing
        Me.lbDisplayFormat.HelpNamespace = Nothing
        Me.lbDisplayFormat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDisplayFormat.HelpString = Nothing
        Me.lbDisplayFormat.Location = New System.Drawing.Point(428, 109)
        Me.lbDisplayFormat.Mark = False
        Me.lbDisplayFormat.Name = "lbDisplayFormat"
        Me.lbDisplayFormat.ReducedEditable = False
        Me.lbDisplayFormat.ShowHelp = False
        Me.lbDisplayFormat.Size = New System.Drawing.Size(123, 16)
        Me.lbDisplayFormat.TabIndex = 24
        Me.lbDisplayFormat.Text = "Bildschirmformat"
        Me.lbDisplayFormat.TextOnlyEditable = False
        '
        'lbVideoMode
        '
        Me.lbVideoMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbVideoMode.Editable = False
        Me.lbVideoMode.FitToGrid = False
        Me.lbVideoMode.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVideoMode.FixLanguage = False
        Me.lbVideoMode.Glass = False
        Me.lbVideoMode.Heading = False
        Me.lbVideoMode.HelpKeyword = Nothing
        Me.lbVideoMode.HelpNamespace = Nothing
        Me.lbVideoMode.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVideoMode.HelpString = Nothing
        Me.lbVideoMode.Location = New System.Drawing.Point(6, 110)
        Me.lbVideoMode.Mark = False
        Me.lbVideoMode.Name = "lbVideoMode"
        Me.lbVideoMode.ReducedEditable = False
        Me.lbVideoMode.ShowHelp = False
        Me.lbVideoMode.Size = New System.Drawing.Size(123, 16)
        Me.lbVideoMode.TabIndex = 8
        Me.lbVideoMode.Text = "Video-Mode Anzeige"
        Me.lbVideoMode.TextOnlyEditable = False
        '
        'dfVideoMode
        '
        Me.dfVideoMode.AcceptsTab = True
        Me.dfVideoMode.AutoTime = False
        Me.dfVideoMode.BackColor = System.Drawing.SystemColors.Control
        Me.dfVideoMode.Code = Nothing
        Me.dfVideoMode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVideoMode.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfVideoMode.Editable = False
        Me.dfVideoMode.ErrorProvider = True
        Me.dfVideoMode.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfVideoMode.FitToGrid = False
        Me.dfVideoMode.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVideoMode.FixLanguage = False
        Me.dfVideoMode.Format = ""
        Me.dfVideoMode.HelpKeyword = Nothing
        Me.dfVideoMode.HelpNamespace = Nothing
        Me.dfVideoMode.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVideoMode.HelpString = Nothing
        Me.dfVideoMode.Location = New System.Drawing.Point(133, 107)
        Me.dfVideoMode.Mark = False
        Me.dfVideoMode.Mask = ""
        Me.dfVideoMode.MaxValue = 0.0R
        Me.dfVideoMode.MinValue = 0.0R
        Me.dfVideoMode.Name = "dfVideoMode"
        Me.dfVideoMode.OldName = ""
        Me.dfVideoMode.PrimaryKey = False
        Me.dfVideoMode.PrimaryKeyIndex = 0
        Me.dfVideoMode.ReadOnly = True
        Me.dfVideoMode.ReadOnlyField = True
        Me.dfVideoMode.ReducedEditable = False
        Me.dfVideoMode.ShowHelp = False
        Me.dfVideoMode.Size = New System.Drawing.Size(277, 20)
        Me.dfVideoMode.SubMask = ""
        Me.dfVideoMode.TabIndex = 9
        Me.dfVideoMode.TabStop = False
        Me.dfVideoMode.TextOnlyEditable = False
        Me.dfVideoMode.ToolTipText = ""
        Me.dfVideoMode.Valence = 0
        Me.dfVideoMode.Value = ""
        '
        'cbWidthscreen
        '
        Me.cbWidthscreen.AutoCheck = False
        Me.cbWidthscreen.AutoSize = True
        Me.cbWidthscreen.Code = Nothing
        Me.cbWidthscreen.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbWidthscreen.Editable = False
        Me.cbWidthscreen.FitToGrid = False
        Me.cbWidthscreen.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbWidthscreen.FixLanguage = False
        Me.cbWidthscreen.Glass = False
        Me.cbWidthscreen.HelpKeyword = Nothing
        Me.cbWidthscreen.HelpNamespace = Nothing
        Me.cbWidthscreen.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbWidthscreen.HelpString = Nothing
        Me.cbWidthscreen.Location = New System.Drawing.Point(819, 137)
        Me.cbWidthscreen.Mark = False
        Me.cbWidthscreen.Name = "cbWidthscreen"
        Me.cbWidthscreen.OldName = ""
        Me.cbWidthscreen.ReducedEditable = False
        Me.cbWidthscreen.ShowHelp = False
        Me.cbWidthscreen.Size = New System.Drawing.Size(15, 14)
        Me.cbWidthscreen.TabIndex = 29
        Me.cbWidthscreen.TextOnlyEditable = False
        Me.cbWidthscreen.ToolTipText = ""
        Me.cbWidthscreen.UseVisualStyleBackColor = True
        '
        'lbWidthscreen
        '
        Me.lbWidthscreen.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbWidthscreen.Editable = False
        Me.lbWidthscreen.FitToGrid = False
        Me.lbWidthscreen.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbWidthscreen.FixLanguage = False
        Me.lbWidthscreen.Glass = False
        Me.lbWidthscreen.Heading = False
        Me.lbWidthscreen.HelpKeyword = Nothing
        Me.lbWidthscreen.HelpNamespace = Nothing
        Me.lbWidthscreen.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbWidthscreen.HelpString = Nothing
        Me.lbWidthscreen.Location = New System.Drawing.Point(669, 137)
        Me.lbWidthscreen.Mark = False
        Me.lbWidthscreen.Name = "lbWidthscreen"
        Me.lbWidthscreen.ReducedEditable = False
        Me.lbWidthscreen.ShowHelp = False
        Me.lbWidthscreen.Size = New System.Drawing.Size(79, 16)
        Me.lbWidthscreen.TabIndex = 28
        Me.lbWidthscreen.Text = "Breitbild"
        Me.lbWidthscreen.TextOnlyEditable = False
        '
        'cbEffects
        '
        Me.cbEffects.AutoCheck = False
        Me.cbEffects.AutoSize = True
        Me.cbEffects.Code = Nothing
        Me.cbEffects.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbEffects.Editable = False
        Me.cbEffects.FitToGrid = False
        Me.cbEffects.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbEffects.FixLanguage = False
        Me.cbEffects.Glass = False
        Me.cbEffects.HelpKeyword = Nothing
        Me.cbEffects.HelpNamespace = Nothing
        Me.cbEffects.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbEffects.HelpString = Nothing
        Me.cbEffects.Location = New System.Drawing.Point(395, 137)
        Me.cbEffects.Mark = False
        Me.cbEffects.Name = "cbEffects"
        Me.cbEffects.OldName = ""
        Me.cbEffects.ReducedEditable = False
        Me.cbEffects.ShowHelp = False
        Me.cbEffects.Size = New System.Drawing.Size(15, 14)
        Me.cbEffects.TabIndex = 13
        Me.cbEffects.TextOnlyEditable = False
        Me.cbEffects.ToolTipText = ""
        Me.cbEffects.UseVisualStyleBackColor = True
        '
        'lbEffects
        '
        Me.lbEffects.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbEffects.Editable = False
        Me.lbEffects.FitToGrid = False
        Me.lbEffects.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbEffects.FixLanguage = False
        Me.lbEffects.Glass = False
        Me.lbEffects.Heading = False
        Me.lbEffects.HelpKeyword = Nothing
        Me.lbEffects.HelpNamespace = Nothing
        Me.lbEffects.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbEffects.HelpString = Nothing
        Me.lbEffects.Location = New System.Drawing.Point(212, 137)
        Me.lbEffects.Mark = False
        Me.lbEffects.Name = "lbEffects"
        Me.lbEffects.ReducedEditable = False
        Me.lbEffects.ShowHelp = False
        Me.lbEffects.Size = New System.Drawing.Size(121, 16)
        Me.lbEffects.TabIndex = 12
        Me.lbEffects.Text = "Oberflächeneffekte"
        Me.lbEffects.TextOnlyEditable = False
        '
        'cbFont
        '
        Me.cbFont.AutoCheck = False
        Me.cbFont.AutoSize = True
        Me.cbFont.Code = Nothing
        Me.cbFont.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbFont.Editable = False
        Me.cbFont.FitToGrid = False
        Me.cbFont.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbFont.FixLanguage = False
        Me.cbFont.Glass = False
        Me.cbFont.HelpKeyword = Nothing
        Me.cbFont.HelpNamespace = Nothing
        Me.cbFont.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbFont.HelpString = Nothing
        Me.cbFont.Location = New System.Drawing.Point(819, 160)
        Me.cbFont.Mark = False
        Me.cbFont.Name = "cbFont"
        Me.cbFont.OldName = ""
        Me.cbFont.ReducedEditable = False
        Me.cbFont.ShowHelp = False
        Me.cbFont.Size = New System.Drawing.Size(15, 14)
        Me.cbFont.TabIndex = 33
        Me.cbFont.TextOnlyEditable = False
        Me.cbFont.ToolTipText = ""
        Me.cbFont.UseVisualStyleBackColor = True
        '
        'lbFont
        '
        Me.lbFont.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFont.Editable = False
        Me.lbFont.FitToGrid = False
        Me.lbFont.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFont.FixLanguage = False
        Me.lbFont.Glass = False
        Me.lbFont.Heading = False
        Me.lbFont.HelpKeyword = Nothing
        Me.lbFont.HelpNamespace = Nothing
        Me.lbFont.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFont.HelpString = Nothing
        Me.lbFont.Location = New System.Drawing.Point(669, 161)
        Me.lbFont.Mark = False
        Me.lbFont.Name = "lbFont"
        Me.lbFont.ReducedEditable = False
        Me.lbFont.ShowHelp = False
        Me.lbFont.Size = New System.Drawing.Size(87, 16)
        Me.lbFont.TabIndex = 32
        Me.lbFont.Text = "Schriftglättung"
        Me.lbFont.TextOnlyEditable = False
        '
        'cbHighContrast
        '
        Me.cbHighContrast.AutoCheck = False
        Me.cbHighContrast.AutoSize = True
        Me.cbHighContrast.Code = Nothing
        Me.cbHighContrast.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbHighContrast.Editable = False
        Me.cbHighContrast.FitToGrid = False
        Me.cbHighContrast.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbHighContrast.FixLanguage = False
        Me.cbHighContrast.Glass = False
        Me.cbHighContrast.HelpKeyword = Nothing
        Me.cbHighContrast.HelpNamespace = Nothing
        Me.cbHighContrast.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbHighContrast.HelpString = Nothing
        Me.cbHighContrast.Location = New System.Drawing.Point(557, 137)
        Me.cbHighContrast.Mark = False
        Me.cbHighContrast.Name = "cbHighContrast"
        Me.cbHighContrast.OldName = ""
        Me.cbHighContrast.ReducedEditable = False
        Me.cbHighContrast.ShowHelp = False
        Me.cbHighContrast.Size = New System.Drawing.Size(15, 14)
        Me.cbHighContrast.TabIndex = 27
        Me.cbHighContrast.TextOnlyEditable = False
        Me.cbHighContrast.ToolTipText = ""
        Me.cbHighContrast.UseVisualStyleBackColor = True
        '
        'lbHighContrast
        '
        Me.lbHighContrast.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbHighContrast.Editable = False
        Me.lbHighContrast.FitToGrid = False
        Me.lbHighContrast.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbHighContrast.FixLanguage = False
        Me.lbHighContrast.Glass = False
        Me.lbHighContrast.Heading = False
        Me.lbHighContrast.HelpKeyword = Nothing
        Me.lbHighContrast.HelpNamespace = Nothing
        Me.lbHighContrast.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbHighContrast.HelpString = Nothing
        Me.lbHighContrast.Location = New System.Drawing.Point(428, 137)
        Me.lbHighContrast.Mark = False
        Me.lbHighContrast.Name = "lbHighContrast"
        Me.lbHighContrast.ReducedEditable = False
        Me.lbHighContrast.ShowHelp = False
        Me.lbHighContrast.Size = New System.Drawing.Size(121, 16)
        Me.lbHighContrast.TabIndex = 26
        Me.lbHighContrast.Text = "Hoher Kontrast"
        Me.lbHighContrast.TextOnlyEditable = False
        '
        'dfVirtual
        '
        Me.dfVirtual.AutoTime = False
        Me.dfVirtual.BackColor = System.Drawing.SystemColors.Control
        Me.dfVirtual.Code = Nothing
        Me.dfVirtual.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVirtual.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfVirtual.Editable = False
        Me.dfVirtual.ErrorProvider = True
        Me.dfVirtual.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfVirtual.FitToGrid = False
        Me.dfVirtual.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVirtual.FixLanguage = False
        Me.dfVirtual.Format = ""
        Me.dfVirtual.HelpKeyword = Nothing
        Me.dfVirtual.HelpNamespace = Nothing
        Me.dfVirtual.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVirtual.HelpString = Nothing
        Me.dfVirtual.Location = New System.Drawing.Point(557, 80)
        Me.dfVirtual.Mark = False
        Me.dfVirtual.Mask = ""
        Me.dfVirtual.MaxValue = 0.0R
        Me.dfVirtual.MinValue = 0.0R
        Me.dfVirtual.Name = "dfVirtual"
        Me.dfVirtual.OldName = ""
        Me.dfVirtual.PrimaryKey = False
        Me.dfVirtual.PrimaryKeyIndex = 0
        Me.dfVirtual.ReadOnly = True
        Me.dfVirtual.ReadOnlyField = True
        Me.dfVirtual.ReducedEditable = False
        Me.dfVirtual.ShowHelp = False
        Me.dfVirtual.Size = New System.Drawing.Size(277, 20)
        Me.dfVirtual.SubMask = ""
        Me.dfVirtual.TabIndex = 23
        Me.dfVirtual.TabStop = False
        Me.dfVirtual.TextOnlyEditable = False
        Me.dfVirtual.ToolTipText = ""
        Me.dfVirtual.Valence = 0
        Me.dfVirtual.Value = ""
        '
        'lbVirtual
        '
        Me.lbVirtual.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbVirtual.Editable = False
        Me.lbVirtual.FitToGrid = False
        Me.lbVirtual.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVirtual.FixLanguage = False
        Me.lbVirtual.Glass = False
        Me.lbVirtual.Heading = False
        Me.lbVirtual.HelpKeyword = Nothing
        Me.lbVirtual.HelpNamespace = Nothing
        Me.lbVirtual.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVirtual.HelpString = Nothing
        Me.lbVirtual.Location = New System.Drawing.Point(428, 83)
        Me.lbVirtual.Mark = False
        Me.lbVirtual.Name = "lbVirtual"
        Me.lbVirtual.ReducedEditable = False
        Me.lbVirtual.ShowHelp = False
        Me.lbVirtual.Size = New System.Drawing.Size(123, 16)
        Me.lbVirtual.TabIndex = 22
        Me.lbVirtual.Text = "Virtuelle Auflösung "
        Me.lbVirtual.TextOnlyEditable = False
        '
        'dfMonitorCount
        '
        Me.dfMonitorCount.AutoTime = False
        Me.dfMonitorCount.BackColor = System.Drawing.SystemColors.Control
        Me.dfMonitorCount.Code = Nothing
        Me.dfMonitorCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMonitorCount.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfMonitorCount.Editable = False
        Me.dfMonitorCount.ErrorProvider = True
        Me.dfMonitorCount.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfMonitorCount.FitToGrid = False
        Me.dfMonitorCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMonitorCount.FixLanguage = False
        Me.dfMonitorCount.Format = ""
        Me.dfMonitorCount.HelpKeyword = Nothing
        Me.dfMonitorCount.HelpNamespace = Nothing
        Me.dfMonitorCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMonitorCount.HelpString = Nothing
        Me.dfMonitorCount.Location = New System.Drawing.Point(133, 28)
        Me.dfMonitorCount.Mark = False
        Me.dfMonitorCount.Mask = ""
        Me.dfMonitorCount.MaxValue = 0.0R
        Me.dfMonitorCount.MinValue = 0.0R
        Me.dfMonitorCount.Name = "dfMonitorCount"
        Me.dfMonitorCount.OldName = ""
        Me.dfMonitorCount.PrimaryKey = False
        Me.dfMonitorCount.PrimaryKeyIndex = 0
        Me.dfMonitorCount.ReadOnly = True
        Me.dfMonitorCount.ReadOnlyField = True
        Me.dfMonitorCount.ReducedEditable = False
        Me.dfMonitorCount.ShowHelp = False
        Me.dfMonitorCount.Size = New System.Drawing.Size(277, 20)
        Me.dfMonitorCount.SubMask = ""
        Me.dfMonitorCount.TabIndex = 1
        Me.dfMonitorCount.TabStop = False
        Me.dfMonitorCount.TextOnlyEditable = False
        Me.dfMonitorCount.ToolTipText = ""
        Me.dfMonitorCount.Valence = 0
        Me.dfMonitorCount.Value = ""
        '
        'lbMonitorCount
        '
        Me.lbMonitorCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMonitorCount.Editable = False
        Me.lbMonitorCount.FitToGrid = False
        Me.lbMonitorCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMonitorCount.FixLanguage = False
        Me.lbMonitorCount.Glass = False
        Me.lbMonitorCount.Heading = False
        Me.lbMonitorCount.HelpKeyword = Nothing
        Me.lbMonitorCount.HelpNamespace = Nothing
        Me.lbMonitorCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMonitorCount.HelpString = Nothing
        Me.lbMonitorCount.Location = New System.Drawing.Point(6, 31)
        Me.lbMonitorCount.Mark = False
        Me.lbMonitorCount.Name = "lbMonitorCount"
        Me.lbMonitorCount.ReducedEditable = False
        Me.lbMonitorCount.ShowHelp = False
        Me.lbMonitorCount.Size = New System.Drawing.Size(121, 16)
        Me.lbMonitorCount.TabIndex = 0
        Me.lbMonitorCount.Text = "Anzahl der Monitore"
        Me.lbMonitorCount.TextOnlyEditable = False
        '
        'frGpu
        '
        Me.frGpu.Controls.Add(Me.coSettings)
        Me.frGpu.Controls.Add(Me.lbSettings)
        Me.frGpu.Controls.Add(Me.dfMaxRefresh)
        Me.frGpu.Controls.Add(Me.lbMaxRefresh)
        Me.frGpu.Controls.Add(Me.dfMinRefresh)
        Me.frGpu.Controls.Add(Me.lbMinRefresh)
        Me.frGpu.Controls.Add(Me.dfCurrentRefresh)
        Me.frGpu.Controls.Add(Me.lbCurrentRefresh)
        Me.frGpu.Controls.Add(Me.coName)
        Me.frGpu.Controls.Add(Me.dfAdapterDACType1)
        Me.frGpu.Controls.Add(Me.lbAdapterDACType1)
        Me.frGpu.Controls.Add(Me.dfVideoProcessor1)
        Me.frGpu.Controls.Add(Me.lbVideoProcessor1)
        Me.frGpu.Controls.Add(Me.dfVideoArchitecture1)
        Me.frGpu.Controls.Add(Me.lbVideoArchitecture1)
        Me.frGpu.Controls.Add(Me.dfVideoModeDescription1)
        Me.frGpu.Controls.Add(Me.lbVideoModeDescription1)
        Me.frGpu.Controls.Add(Me.dfVideoMemoryType1)
        Me.frGpu.Controls.Add(Me.lbVideoMemoryType1)
        Me.frGpu.Controls.Add(Me.dfAdapterRAM1)
        Me.frGpu.Controls.Add(Me.lbAdapterRAM1)
        Me.frGpu.Controls.Add(Me.dfDriverDate1)
        Me.frGpu.Controls.Add(Me.lbDriverDate1)
        Me.frGpu.Controls.Add(Me.dfDriverVersion1)
        Me.frGpu.Controls.Add(Me.lbDriverVersion1)
        Me.frGpu.Controls.Add(Me.dfAdapterCompatibility1)
        Me.frGpu.Controls.Add(Me.lbAdapterCompatibility1)
        Me.frGpu.Controls.Add(Me.lbName1)
        Me.frGpu.Cursor = System.Windows.Forms.Cursors.Default
        Me.frGpu.Editable = False
        Me.frGpu.FitToGrid = False
        Me.frGpu.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frGpu.FixLanguage = False
        Me.frGpu.Glass = False
        Me.frGpu.Location = New System.Drawing.Point(5, 6)
        Me.frGpu.Mark = False
        Me.frGpu.Name = "frGpu"
        Me.frGpu.ReducedEditable = False
        Me.frGpu.Root = False
        Me.frGpu.Size = New System.Drawing.Size(840, 218)
        Me.frGpu.TabIndex = 0
        Me.frGpu.TabStop = False
        Me.frGpu.Text = "Grafikkarten"
        Me.frGpu.TextOnlyEditable = False
        Me.frGpu.TranslateDeleteQuestion = ""
        '
        'coSettings
        '
        Me.coSettings.AutoCompleteInList = False
        Me.coSettings.Code = Nothing
        Me.coSettings.DropDownListAlternativeDrawMode = False
        Me.coSettings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coSettings.Editable = False
        Me.coSettings.FitToGrid = False
        Me.coSettings.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coSettings.FixLanguage = False
        Me.coSettings.HelpKeyword = Nothing
        Me.coSettings.HelpNamespace = Nothing
        Me.coSettings.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coSettings.HelpString = Nothing
        Me.coSettings.LanguageBox = False
        Me.coSettings.Location = New System.Drawing.Point(133, 180)
        Me.coSettings.Mark = False
        Me.coSettings.MaxDropDownItems = 15
        Me.coSettings.Name = "coSettings"
        Me.coSettings.OldName = ""
        Me.coSettings.PrimaryKey = False
        Me.coSettings.PrimaryKeyIndex = 0
        Me.coSettings.PrimayKeyList = False
        Me.coSettings.PrimayKeyListEmptyEntry = False
        Me.coSettings.ReadOnly = False
        Me.coSettings.ReducedEditable = False
        Me.coSettings.ShowHelp = False
        Me.coSettings.Size = New System.Drawing.Size(277, 21)
        Me.coSettings.SqlStatement = Nothing
        Me.coSettings.TabIndex = 13
        Me.coSettings.TextOnlyEditable = False
        Me.coSettings.ToolTipText = ""
        '
        'lbSettings
        '
        Me.lbSettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSettings.Editable = False
        Me.lbSettings.FitToGrid = False
        Me.lbSettings.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSettings.FixLanguage = False
        Me.lbSettings.Glass = False
        Me.lbSettings.Heading = False
        Me.lbSettings.HelpKeyword = Nothing
        Me.lbSettings.HelpNamespace = Nothing
        Me.lbSettings.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSettings.HelpString = Nothing
        Me.lbSettings.Location = New System.Drawing.Point(6, 185)
        Me.lbSettings.Mark = False
        Me.lbSettings.Name = "lbSettings"
        Me.lbSettings.ReducedEditable = False
        Me.lbSettings.ShowHelp = False
        Me.lbSettings.Size = New System.Drawing.Size(121, 16)
        Me.lbSettings.TabIndex = 12
        Me.lbSettings.Text = "Verfügbare Auflösungen"
        Me.lbSettings.TextOnlyEditable = False
        '
        'dfMaxRefresh
        '
        Me.dfMaxRefresh.AcceptsTab = True
        Me.dfMaxRefresh.AutoTime = False
        Me.dfMaxRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.dfMaxRefresh.Code = Nothing
        Me.dfMaxRefresh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMaxRefresh.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfMaxRefresh.Editable = False
        Me.dfMaxRefresh.ErrorProvider = True
        Me.dfMaxRefresh.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfMaxRefresh.FitToGrid = False
        Me.dfMaxRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMaxRefresh.FixLanguage = False
        Me.dfMaxRefresh.Format = ""
        Me.dfMaxRefresh.HelpKeyword = Nothing
        Me.dfMaxRefresh.HelpNamespace = Nothing
        Me.dfMaxRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMaxRefresh.HelpString = Nothing
        Me.dfMaxRefresh.Location = New System.Drawing.Point(557, 180)
        Me.dfMaxRefresh.Mark = False
        Me.dfMaxRefresh.Mask = ""
        Me.dfMaxRefresh.MaxValue = 0.0R
        Me.dfMaxRefresh.MinValue = 0.0R
        Me.dfMaxRefresh.Name = "dfMaxRefresh"
        Me.dfMaxRefresh.OldName = ""
        Me.dfMaxRefresh.PrimaryKey = False
        Me.dfMaxRefresh.PrimaryKeyIndex = 0
        Me.dfMaxRefresh.ReadOnly = True
        Me.dfMaxRefresh.ReadOnlyField = True
        Me.dfMaxRefresh.ReducedEditable = False
        Me.dfMaxRefresh.ShowHelp = False
        Me.dfMaxRefresh.Size = New System.Drawing.Size(277, 20)
        Me.dfMaxRefresh.SubMask = ""
        Me.dfMaxRefresh.TabIndex = 27
        Me.dfMaxRefresh.TabStop = False
        Me.dfMaxRefresh.TextOnlyEditable = False
        Me.dfMaxRefresh.ToolTipText = ""
        Me.dfMaxRefresh.Valence = 0
        Me.dfMaxRefresh.Value = ""
        '
        'lbMaxRefresh
        '
        Me.lbMaxRefresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMaxRefresh.Editable = False
        Me.lbMaxRefresh.FitToGrid = False
        Me.lbMaxRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMaxRefresh.FixLanguage = False
        Me.lbMaxRefresh.Glass = False
        Me.lbMaxRefresh.Heading = False
        Me.lbMaxRefresh.HelpKeyword = Nothing
        Me.lbMaxRefresh.HelpNamespace = Nothing
        Me.lbMaxRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMaxRefresh.HelpString = Nothing
        Me.lbMaxRefresh.Location = New System.Drawing.Point(428, 183)
        Me.lbMaxRefresh.Mark = False
        Me.lbMaxRefresh.Name = "lbMaxRefresh"
        Me.lbMaxRefresh.ReducedEditable = False
        Me.lbMaxRefresh.ShowHelp = False
        Me.lbMaxRefresh.Size = New System.Drawing.Size(123, 16)
        Me.lbMaxRefresh.TabIndex = 26
        Me.lbMaxRefresh.Text = "Max. Aktualisierungsrate"
        Me.lbMaxRefresh.TextOnlyEditable = False
        '
        'dfMinRefresh
        '
        Me.dfMinRefresh.AcceptsTab = True
        Me.dfMinRefresh.AutoTime = False
        Me.dfMinRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.dfMinRefresh.Code = Nothing
        Me.dfMinRefresh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMinRefresh.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfMinRefresh.Editable = False
        Me.dfMinRefresh.ErrorProvider = True
        Me.dfMinRefresh.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfMinRefresh.FitToGrid = False
        Me.dfMinRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMinRefresh.FixLanguage = False
        Me.dfMinRefresh.Format = ""
        Me.dfMinRefresh.HelpKeyword = Nothing
        Me.dfMinRefresh.HelpNamespace = Nothing
        Me.dfMinRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMinRefresh.HelpString = Nothing
        Me.dfMinRefresh.Location = New System.Drawing.Point(557, 154)
        Me.dfMinRefresh.Mark = False
        Me.dfMinRefresh.Mask = ""
        Me.dfMinRefresh.MaxValue = 0.0R
        Me.dfMinRefresh.MinValue = 0.0R
        Me.dfMinRefresh.Name = "dfMinRefresh"
        Me.dfMinRefresh.OldName = ""
        Me.dfMinRefresh.PrimaryKey = False
        Me.dfMinRefresh.PrimaryKeyIndex = 0
        Me.dfMinRefresh.ReadOnly = True
        Me.dfMinRefresh.ReadOnlyField = True
        Me.dfMinRefresh.ReducedEditable = False
        Me.dfMinRefresh.ShowHelp = False
        Me.dfMinRefresh.Size = New System.Drawing.Size(277, 20)
        Me.dfMinRefresh.SubMask = ""
        Me.dfMinRefresh.TabIndex = 25
        Me.dfMinRefresh.TabStop = False
        Me.dfMinRefresh.TextOnlyEditable = False
        Me.dfMinRefresh.ToolTipText = ""
        Me.dfMinRefresh.Valence = 0
        Me.dfMinRefresh.Value = ""
        '
        'lbMinRefresh
        '
        Me.lbMinRefresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMinRefresh.Editable = False
        Me.lbMinRefresh.FitToGrid = False
        Me.lbMinRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMinRefresh.FixLanguage = False
        Me.lbMinRefresh.Glass = False
        Me.lbMinRefresh.Heading = False
        Me.lbMinRefresh.HelpKeyword = Nothing
        Me.lbMinRefresh.HelpNamespace = Nothing
        Me.lbMinRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMinRefresh.HelpString = Nothing
        Me.lbMinRefresh.Location = New System.Drawing.Point(428, 157)
        Me.lbMinRefresh.Mark = False
        Me.lbMinRefresh.Name = "lbMinRefresh"
        Me.lbMinRefresh.ReducedEditable = False
        Me.lbMinRefresh.ShowHelp = False
        Me.lbMinRefresh.Size = New System.Drawing.Size(123, 16)
        Me.lbMinRefresh.TabIndex = 24
        Me.lbMinRefresh.Text = "Min. Aktualisierungsrate"
        Me.lbMinRefresh.TextOnlyEditable = False
        '
        'dfCurrentRefresh
        '
        Me.dfCurrentRefresh.AutoTime = False
        Me.dfCurrentRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.dfCurrentRefresh.Code = Nothing
        Me.dfCurrentRefresh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCurrentRefresh.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCurrentRefresh.Editable = False
        Me.dfCurrentRefresh.ErrorProvider = True
        Me.dfCurrentRefresh.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCurrentRefresh.FitToGrid = False
        Me.dfCurrentRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCurrentRefresh.FixLanguage = False
        Me.dfCurrentRefresh.Format = ""
        Me.dfCurrentRefresh.HelpKeyword = Nothing
        Me.dfCurrentRefresh.HelpNamespace = Nothing
        Me.dfCurrentRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCurrentRefresh.HelpString = Nothing
        Me.dfCurrentRefresh.Location = New System.Drawing.Point(557, 128)
        Me.dfCurrentRefresh.Mark = False
        Me.dfCurrentRefresh.Mask = ""
        Me.dfCurrentRefresh.MaxValue = 0.0R
        Me.dfCurrentRefresh.MinValue = 0.0R
        Me.dfCurrentRefresh.Name = "dfCurrentRefresh"
        Me.dfCurrentRefresh.OldName = ""
        Me.dfCurrentRefresh.PrimaryKey = False
        Me.dfCurrentRefresh.PrimaryKeyIndex = 0
        Me.dfCurrentRefresh.ReadOnly = True
        Me.dfCurrentRefresh.ReadOnlyField = True
        Me.dfCurrentRefresh.ReducedEditable = False
        Me.dfCurrentRefresh.ShowHelp = False
        Me.dfCurrentRefresh.Size = New System.Drawing.Size(277, 20)
        Me.dfCurrentRefresh.SubMask = ""
        Me.dfCurrentRefresh.TabIndex = 23
        Me.dfCurrentRefresh.TabStop = False
        Me.dfCurrentRefresh.TextOnlyEditable = False
        Me.dfCurrentRefresh.ToolTipText = ""
        Me.dfCurrentRefresh.Valence = 0
        Me.dfCurrentRefresh.Value = ""
        '
        'lbCurrentRefresh
        '
        Me.lbCurrentRefresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCurrentRefresh.Editable = False
        Me.lbCurrentRefresh.FitToGrid = False
        Me.lbCurrentRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCurrentRefresh.FixLanguage = False
        Me.lbCurrentRefresh.Glass = False
        Me.lbCurrentRefresh.Heading = False
        Me.lbCurrentRefresh.HelpKeyword = Nothing
        Me.lbCurrentRefresh.HelpNamespace = Nothing
        Me.lbCurrentRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCurrentRefresh.HelpString = Nothing
        Me.lbCurrentRefresh.Location = New System.Drawing.Point(428, 131)
        Me.lbCurrentRefresh.Mark = False
        Me.lbCurrentRefresh.Name = "lbCurrentRefresh"
        Me.lbCurrentRefresh.ReducedEditable = False
        Me.lbCurrentRefresh.ShowHelp = False
        Me.lbCurrentRefresh.Size = New System.Drawing.Size(123, 16)
        Me.lbCurrentRefresh.TabIndex = 22
        Me.lbCurrentRefresh.Text = "Aktualisierungsrate"
        Me.lbCurrentRefresh.TextOnlyEditable = False
        '
        'coName
        '
        Me.coName.AutoCompleteInList = False
        Me.coName.Code = Nothing
        Me.coName.DropDownListAlternativeDrawMode = False
        Me.coName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coName.Editable = False
        Me.coName.FitToGrid = False
        Me.coName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coName.FixLanguage = False
        Me.coName.HelpKeyword = Nothing
        Me.coName.HelpNamespace = Nothing
        Me.coName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coName.HelpString = Nothing
        Me.coName.LanguageBox = False
        Me.coName.Location = New System.Drawing.Point(133, 23)
        Me.coName.Mark = False
        Me.coName.Name = "coName"
        Me.coName.OldName = ""
        Me.coName.PrimaryKey = False
        Me.coName.PrimaryKeyIndex = 0
        Me.coName.PrimayKeyList = False
        Me.coName.PrimayKeyListEmptyEntry = False
        Me.coName.ReadOnly = False
        Me.coName.ReducedEditable = False
        Me.coName.ShowHelp = False
        Me.coName.Size = New System.Drawing.Size(277, 21)
        Me.coName.SqlStatement = Nothing
        Me.coName.TabIndex = 1
        Me.coName.TextOnlyEditable = False
        Me.coName.ToolTipText = ""
        '
        'dfAdapterDACType1
        '
        Me.dfAdapterDACType1.AutoTime = False
        Me.dfAdapterDACType1.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdapterDACType1.Code = Nothing
        Me.dfAdapterDACType1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdapterDACType1.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfAdapterDACType1.Editable = False
        Me.dfAdapterDACType1.ErrorProvider = True
        Me.dfAdapterDACType1.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfAdapterDACType1.FitToGrid = False
        Me.dfAdapterDACType1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdapterDACType1.FixLanguage = False
        Me.dfAdapterDACType1.Format = ""
        Me.dfAdapterDACType1.HelpKeyword = Nothing
        Me.dfAdapterDACType1.HelpNamespace = Nothing
        Me.dfAdapterDACType1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdapterDACType1.HelpString = Nothing
        Me.dfAdapterDACType1.Location = New System.Drawing.Point(557, 76)
        Me.dfAdapterDACType1.Mark = False
        Me.dfAdapterDACType1.Mask = ""
        Me.dfAdapterDACType1.MaxValue = 0.0R
        Me.dfAdapterDACType1.MinValue = 0.0R
        Me.dfAdapterDACType1.Name = "dfAdapterDACType1"
        Me.dfAdapterDACType1.OldName = ""
        Me.dfAdapterDACType1.PrimaryKey = False
        Me.dfAdapterDACType1.PrimaryKeyIndex = 0
        Me.dfAdapterDACType1.ReadOnly = True
        Me.dfAdapterDACType1.ReadOnlyField = True
        Me.dfAdapterDACType1.ReducedEditable = False
        Me.dfAdapterDACType1.ShowHelp = False
        Me.dfAdapterDACType1.Size = New System.Drawing.Size(277, 20)
        Me.dfAdapterDACType1.SubMask = ""
        Me.dfAdapterDACType1.TabIndex = 19
        Me.dfAdapterDACType1.TabStop = False
        Me.dfAdapterDACType1.TextOnlyEditable = False
        Me.dfAdapterDACType1.ToolTipText = ""
        Me.dfAdapterDACType1.Valence = 0
        Me.dfAdapterDACType1.Value = ""
        '
        'lbAdapterDACType1
        '
        Me.lbAdapterDACType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbAdapterDACType1.Editable = False
        Me.lbAdapterDACType1.FitToGrid = False
        Me.lbAdapterDACType1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAdapterDACType1.FixLanguage = False
        Me.lbAdapterDACType1.Glass = False
        Me.lbAdapterDACType1.Heading = False
        Me.lbAdapterDACType1.HelpKeyword = Nothing
        Me.lbAdapterDACType1.HelpNamespace = Nothing
        Me.lbAdapterDACType1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAdapterDACType1.HelpString = Nothing
        Me.lbAdapterDACType1.Location = New System.Drawing.Point(428, 79)
        Me.lbAdapterDACType1.Mark = False
        Me.lbAdapterDACType1.Name = "lbAdapterDACType1"
        Me.lbAdapterDACType1.ReducedEditable = False
        Me.lbAdapterDACType1.ShowHelp = False
        Me.lbAdapterDACType1.Size = New System.Drawing.Size(123, 16)
        Me.lbAdapterDACType1.TabIndex = 18
        Me.lbAdapterDACType1.Text = "RAM DAC"
        Me.lbAdapterDACType1.TextOnlyEditable = False
        '
        'dfVideoProcessor1
        '
        Me.dfVideoProcessor1.AutoTime = False
        Me.dfVideoProcessor1.BackColor = System.Drawing.SystemColors.Control
        Me.dfVideoProcessor1.Code = Nothing
        Me.dfVideoProcessor1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVideoProcessor1.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfVideoProcessor1.Editable = False
        Me.dfVideoProcessor1.ErrorProvider = True
        Me.dfVideoProcessor1.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfVideoProcessor1.FitToGrid = False
        Me.dfVideoProcessor1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVideoProcessor1.FixLanguage = False
        Me.dfVideoProcessor1.Format = ""
        Me.dfVideoProcessor1.HelpKeyword = Nothing
        Me.dfVideoProcessor1.HelpNamespace = Nothing
        Me.dfVideoProcessor1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVideoProcessor1.HelpString = Nothing
        Me.dfVideoProcessor1.Location = New System.Drawing.Point(133, 77)
        Me.dfVideoProcessor1.Mark = False
        Me.dfVideoProcessor1.Mask = ""
        Me.dfVideoProcessor1.MaxValue = 0.0R
        Me.dfVideoProcessor1.MinValue = 0.0R
        Me.dfVideoProcessor1.Name = "dfVideoProcessor1"
        Me.dfVideoProcessor1.OldName = ""
        Me.dfVideoProcessor1.PrimaryKey = False
        Me.dfVideoProcessor1.PrimaryKeyIndex = 0
        Me.dfVideoProcessor1.ReadOnly = True
        Me.dfVideoProcessor1.ReadOnlyField = True
        Me.dfVideoProcessor1.ReducedEditable = False
        Me.dfVideoProcessor1.ShowHelp = False
        Me.dfVideoProcessor1.Size = New System.Drawing.Size(277, 20)
        Me.dfVideoProcessor1.SubMask = ""
        Me.dfVideoProcessor1.TabIndex = 5
        Me.dfVideoProcessor1.TabStop = False
        Me.dfVideoProcessor1.TextOnlyEditable = False
        Me.dfVideoProcessor1.ToolTipText = ""
        Me.dfVideoProcessor1.Valence = 0
        Me.dfVideoProcessor1.Value = ""
        '
        'lbVideoProcessor1
        '
        Me.lbVideoProcessor1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbVideoProcessor1.Editable = False
        Me.lbVideoProcessor1.FitToGrid = False
        Me.lbVideoProcessor1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVideoProcessor1.FixLanguage = False
        Me.lbVideoProcessor1.Glass = False
        Me.lbVideoProcessor1.Heading = False
        Me.lbVideoProcessor1.HelpKeyword = Nothing
        Me.lbVideoProcessor1.HelpNamespace = Nothing
        Me.lbVideoProcessor1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVideoProcessor1.HelpString = Nothing
        Me.lbVideoProcessor1.Location = New System.Drawing.Point(6, 80)
        Me.lbVideoProcessor1.Mark = False
        Me.lbVideoProcessor1.Name = "lbVideoProcessor1"
        Me.lbVideoProcessor1.ReducedEditable = False
        Me.lbVideoProcessor1.ShowHelp = False
        Me.lbVideoProcessor1.Size = New System.Drawing.Size(121, 16)
        Me.lbVideoProcessor1.TabIndex = 4
        Me.lbVideoProcessor1.Text = "Video-Prozessor"
        Me.lbVideoProcessor1.TextOnlyEditable = False
        '
        'dfVideoArchitecture1
        '
        Me.dfVideoArchitecture1.AcceptsTab = True
        Me.dfVideoArchitecture1.AutoTime = False
        Me.dfVideoArchitecture1.BackColor = System.Drawing.SystemColors.Control
        Me.dfVideoArchitecture1.Code = Nothing
        Me.dfVideoArchitecture1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVideoArchitecture1.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfVideoArchitecture1.Editable = False
        Me.dfVideoArchitecture1.ErrorProvider = True
        Me.dfVideoArchitecture1.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfVideoArchitecture1.FitToGrid = False
        Me.dfVideoArchitecture1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVideoArchitecture1.FixLanguage = False
        Me.dfVideoArchitecture1.Format = ""
        Me.dfVideoArchitecture1.HelpKeyword = Nothing
        Me.dfVideoArchitecture1.HelpNamespace = Nothing
        Me.dfVideoArchitecture1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVideoArchitecture1.HelpString = Nothing
        Me.dfVideoArchitecture1.Location = New System.Drawing.Point(133, 129)
        Me.dfVideoArchitecture1.Mark = False
        Me.dfVideoArchitecture1.Mask = ""
        Me.dfVideoArchitecture1.MaxValue = 0.0R
        Me.dfVideoArchitecture1.MinValue = 0.0R
        Me.dfVideoArchitecture1.Name = "dfVideoArchitecture1"
        Me.dfVideoArchitecture1.OldName = ""
        Me.dfVideoArchitecture1.PrimaryKey = False
        Me.dfVideoArchitecture1.PrimaryKeyIndex = 0
        Me.dfVideoArchitecture1.ReadOnly = True
        Me.dfVideoArchitecture1.ReadOnlyField = True
        Me.dfVideoArchitecture1.ReducedEditable = False
        Me.dfVideoArchitecture1.ShowHelp = False
        Me.dfVideoArchitecture1.Size = New System.Drawing.Size(277, 20)
        Me.dfVideoArchitecture1.SubMask = ""
    End Sub

End Class
