Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart12()
        Me.lbRightToLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbRightToLeft.Editable = False
        Me.lbRightToLeft.FitToGrid = False
        Me.lbRightToLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbRightToLeft.FixLanguage = False
        Me.lbRightToLeft.Glass = False
        Me.lbRightToLeft.Heading = False
        Me.lbRightToLeft.HelpKeyword = Nothing
        Me.lbRightToLeft.HelpNamespace = Nothing
        Me.lbRightToLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbRightToLeft.HelpString = Nothing
        Me.lbRightToLeft.Location = New System.Drawing.Point(268, 153)
        Me.lbRightToLeft.Mark = False
        Me.lbRightToLeft.Name = "lbRightToLeft"
        Me.lbRightToLeft.ReducedEditable = False
        Me.lbRightToLeft.ShowHelp = False
        Me.lbRightToLeft.Size = New System.Drawing.Size(121, 16)
        Me.lbRightToLeft.TabIndex = 12
        Me.lbRightToLeft.Text = "Rechts nach links"
        Me.lbRightToLeft.TextOnlyEditable = False
        '
        'coCInstalled
        '
        Me.coCInstalled.AutoCompleteInList = False
        Me.coCInstalled.Code = Nothing
        Me.coCInstalled.DropDownListAlternativeDrawMode = False
        Me.coCInstalled.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coCInstalled.Editable = False
        Me.coCInstalled.FitToGrid = False
        Me.coCInstalled.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coCInstalled.FixLanguage = False
        Me.coCInstalled.HelpKeyword = Nothing
        Me.coCInstalled.HelpNamespace = Nothing
        Me.coCInstalled.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coCInstalled.HelpString = Nothing
        Me.coCInstalled.LanguageBox = False
        Me.coCInstalled.Location = New System.Drawing.Point(133, 19)
        Me.coCInstalled.Mark = False
        Me.coCInstalled.MaxDropDownItems = 15
        Me.coCInstalled.Name = "coCInstalled"
        Me.coCInstalled.OldName = ""
        Me.coCInstalled.PrimaryKey = False
        Me.coCInstalled.PrimaryKeyIndex = 0
        Me.coCInstalled.PrimayKeyList = False
        Me.coCInstalled.PrimayKeyListEmptyEntry = False
        Me.coCInstalled.ReadOnly = False
        Me.coCInstalled.ReducedEditable = False
        Me.coCInstalled.ShowHelp = False
        Me.coCInstalled.Size = New System.Drawing.Size(277, 21)
        Me.coCInstalled.SqlStatement = Nothing
        Me.coCInstalled.TabIndex = 1
        Me.coCInstalled.TextOnlyEditable = False
        Me.coCInstalled.ToolTipText = ""
        '
        'lbCInstalled
        '
        Me.lbCInstalled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCInstalled.Editable = False
        Me.lbCInstalled.FitToGrid = False
        Me.lbCInstalled.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCInstalled.FixLanguage = False
        Me.lbCInstalled.Glass = False
        Me.lbCInstalled.Heading = False
        Me.lbCInstalled.HelpKeyword = Nothing
        Me.lbCInstalled.HelpNamespace = Nothing
        Me.lbCInstalled.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCInstalled.HelpString = Nothing
        Me.lbCInstalled.Location = New System.Drawing.Point(6, 24)
        Me.lbCInstalled.Mark = False
        Me.lbCInstalled.Name = "lbCInstalled"
        Me.lbCInstalled.ReducedEditable = False
        Me.lbCInstalled.ShowHelp = False
        Me.lbCInstalled.Size = New System.Drawing.Size(121, 16)
        Me.lbCInstalled.TabIndex = 0
        Me.lbCInstalled.Text = "Verfügbare Kulturen"
        Me.lbCInstalled.TextOnlyEditable = False
        '
        'dfCodePage
        '
        Me.dfCodePage.AutoTime = False
        Me.dfCodePage.BackColor = System.Drawing.SystemColors.Control
        Me.dfCodePage.Code = Nothing
        Me.dfCodePage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCodePage.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCodePage.Editable = False
        Me.dfCodePage.ErrorProvider = True
        Me.dfCodePage.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCodePage.FitToGrid = False
        Me.dfCodePage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCodePage.FixLanguage = False
        Me.dfCodePage.Format = ""
        Me.dfCodePage.HelpKeyword = Nothing
        Me.dfCodePage.HelpNamespace = Nothing
        Me.dfCodePage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCodePage.HelpString = Nothing
        Me.dfCodePage.Location = New System.Drawing.Point(557, 149)
        Me.dfCodePage.Mark = False
        Me.dfCodePage.Mask = ""
        Me.dfCodePage.MaxValue = 0.0R
        Me.dfCodePage.MinValue = 0.0R
        Me.dfCodePage.Name = "dfCodePage"
        Me.dfCodePage.OldName = ""
        Me.dfCodePage.PrimaryKey = False
        Me.dfCodePage.PrimaryKeyIndex = 0
        Me.dfCodePage.ReadOnly = True
        Me.dfCodePage.ReadOnlyField = True
        Me.dfCodePage.ReducedEditable = False
        Me.dfCodePage.ShowHelp = False
        Me.dfCodePage.Size = New System.Drawing.Size(277, 20)
        Me.dfCodePage.SubMask = ""
        Me.dfCodePage.TabIndex = 25
        Me.dfCodePage.TabStop = False
        Me.dfCodePage.TextOnlyEditable = False
        Me.dfCodePage.ToolTipText = ""
        Me.dfCodePage.Valence = 0
        Me.dfCodePage.Value = ""
        '
        'lbCodePage
        '
        Me.lbCodePage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCodePage.Editable = False
        Me.lbCodePage.FitToGrid = False
        Me.lbCodePage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCodePage.FixLanguage = False
        Me.lbCodePage.Glass = False
        Me.lbCodePage.Heading = False
        Me.lbCodePage.HelpKeyword = Nothing
        Me.lbCodePage.HelpNamespace = Nothing
        Me.lbCodePage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCodePage.HelpString = Nothing
        Me.lbCodePage.Location = New System.Drawing.Point(428, 152)
        Me.lbCodePage.Mark = False
        Me.lbCodePage.Name = "lbCodePage"
        Me.lbCodePage.ReducedEditable = False
        Me.lbCodePage.ShowHelp = False
        Me.lbCodePage.Size = New System.Drawing.Size(123, 16)
        Me.lbCodePage.TabIndex = 24
        Me.lbCodePage.Text = "Aktuelle Kodierung"
        Me.lbCodePage.TextOnlyEditable = False
        '
        'cbMetric
        '
        Me.cbMetric.AutoCheck = False
        Me.cbMetric.AutoSize = True
        Me.cbMetric.Code = Nothing
        Me.cbMetric.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbMetric.Editable = False
        Me.cbMetric.FitToGrid = False
        Me.cbMetric.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbMetric.FixLanguage = False
        Me.cbMetric.Glass = False
        Me.cbMetric.HelpKeyword = Nothing
        Me.cbMetric.HelpNamespace = Nothing
        Me.cbMetric.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbMetric.HelpString = Nothing
        Me.cbMetric.Location = New System.Drawing.Point(133, 153)
        Me.cbMetric.Mark = False
        Me.cbMetric.Name = "cbMetric"
        Me.cbMetric.OldName = ""
        Me.cbMetric.ReducedEditable = False
        Me.cbMetric.ShowHelp = False
        Me.cbMetric.Size = New System.Drawing.Size(15, 14)
        Me.cbMetric.TabIndex = 11
        Me.cbMetric.TextOnlyEditable = False
        Me.cbMetric.ToolTipText = ""
        Me.cbMetric.UseVisualStyleBackColor = True
        '
        'lbMetric
        '
        Me.lbMetric.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMetric.Editable = False
        Me.lbMetric.FitToGrid = False
        Me.lbMetric.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMetric.FixLanguage = False
        Me.lbMetric.Glass = False
        Me.lbMetric.Heading = False
        Me.lbMetric.HelpKeyword = Nothing
        Me.lbMetric.HelpNamespace = Nothing
        Me.lbMetric.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMetric.HelpString = Nothing
        Me.lbMetric.Location = New System.Drawing.Point(6, 153)
        Me.lbMetric.Mark = False
        Me.lbMetric.Name = "lbMetric"
        Me.lbMetric.ReducedEditable = False
        Me.lbMetric.ShowHelp = False
        Me.lbMetric.Size = New System.Drawing.Size(121, 16)
        Me.lbMetric.TabIndex = 10
        Me.lbMetric.Text = "Metrisch"
        Me.lbMetric.TextOnlyEditable = False
        '
        'dfCSeparator
        '
        Me.dfCSeparator.AutoTime = False
        Me.dfCSeparator.BackColor = System.Drawing.SystemColors.Control
        Me.dfCSeparator.Code = Nothing
        Me.dfCSeparator.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCSeparator.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCSeparator.Editable = False
        Me.dfCSeparator.ErrorProvider = True
        Me.dfCSeparator.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCSeparator.FitToGrid = False
        Me.dfCSeparator.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCSeparator.FixLanguage = False
        Me.dfCSeparator.Format = ""
        Me.dfCSeparator.HelpKeyword = Nothing
        Me.dfCSeparator.HelpNamespace = Nothing
        Me.dfCSeparator.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCSeparator.HelpString = Nothing
        Me.dfCSeparator.Location = New System.Drawing.Point(133, 124)
        Me.dfCSeparator.Mark = False
        Me.dfCSeparator.Mask = ""
        Me.dfCSeparator.MaxValue = 0.0R
        Me.dfCSeparator.MinValue = 0.0R
        Me.dfCSeparator.Name = "dfCSeparator"
        Me.dfCSeparator.OldName = ""
        Me.dfCSeparator.PrimaryKey = False
        Me.dfCSeparator.PrimaryKeyIndex = 0
        Me.dfCSeparator.ReadOnly = True
        Me.dfCSeparator.ReadOnlyField = True
        Me.dfCSeparator.ReducedEditable = False
        Me.dfCSeparator.ShowHelp = False
        Me.dfCSeparator.Size = New System.Drawing.Size(277, 20)
        Me.dfCSeparator.SubMask = ""
        Me.dfCSeparator.TabIndex = 9
        Me.dfCSeparator.TabStop = False
        Me.dfCSeparator.TextOnlyEditable = False
        Me.dfCSeparator.ToolTipText = ""
        Me.dfCSeparator.Valence = 0
        Me.dfCSeparator.Value = ""
        '
        'dfCDecimalSeparator
        '
        Me.dfCDecimalSeparator.AutoTime = False
        Me.dfCDecimalSeparator.BackColor = System.Drawing.SystemColors.Control
        Me.dfCDecimalSeparator.Code = Nothing
        Me.dfCDecimalSeparator.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCDecimalSeparator.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCDecimalSeparator.Editable = False
        Me.dfCDecimalSeparator.ErrorProvider = True
        Me.dfCDecimalSeparator.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCDecimalSeparator.FitToGrid = False
        Me.dfCDecimalSeparator.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCDecimalSeparator.FixLanguage = False
        Me.dfCDecimalSeparator.Format = ""
        Me.dfCDecimalSeparator.HelpKeyword = Nothing
        Me.dfCDecimalSeparator.HelpNamespace = Nothing
        Me.dfCDecimalSeparator.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCDecimalSeparator.HelpString = Nothing
        Me.dfCDecimalSeparator.Location = New System.Drawing.Point(557, 124)
        Me.dfCDecimalSeparator.Mark = False
        Me.dfCDecimalSeparator.Mask = ""
        Me.dfCDecimalSeparator.MaxValue = 0.0R
        Me.dfCDecimalSeparator.MinValue = 0.0R
        Me.dfCDecimalSeparator.Name = "dfCDecimalSeparator"
        Me.dfCDecimalSeparator.OldName = ""
        Me.dfCDecimalSeparator.PrimaryKey = False
        Me.dfCDecimalSeparator.PrimaryKeyIndex = 0
        Me.dfCDecimalSeparator.ReadOnly = True
        Me.dfCDecimalSeparator.ReadOnlyField = True
        Me.dfCDecimalSeparator.ReducedEditable = False
        Me.dfCDecimalSeparator.ShowHelp = False
        Me.dfCDecimalSeparator.Size = New System.Drawing.Size(277, 20)
        Me.dfCDecimalSeparator.SubMask = ""
        Me.dfCDecimalSeparator.TabIndex = 23
        Me.dfCDecimalSeparator.TabStop = False
        Me.dfCDecimalSeparator.TextOnlyEditable = False
        Me.dfCDecimalSeparator.ToolTipText = ""
        Me.dfCDecimalSeparator.Valence = 0
        Me.dfCDecimalSeparator.Value = ""
        '
        'lbCSeparator
        '
        Me.lbCSeparator.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCSeparator.Editable = False
        Me.lbCSeparator.FitToGrid = False
        Me.lbCSeparator.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCSeparator.FixLanguage = False
        Me.lbCSeparator.Glass = False
        Me.lbCSeparator.Heading = False
        Me.lbCSeparator.HelpKeyword = Nothing
        Me.lbCSeparator.HelpNamespace = Nothing
        Me.lbCSeparator.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCSeparator.HelpString = Nothing
        Me.lbCSeparator.Location = New System.Drawing.Point(6, 127)
        Me.lbCSeparator.Mark = False
        Me.lbCSeparator.Name = "lbCSeparator"
        Me.lbCSeparator.ReducedEditable = False
        Me.lbCSeparator.ShowHelp = False
        Me.lbCSeparator.Size = New System.Drawing.Size(121, 16)
        Me.lbCSeparator.TabIndex = 8
        Me.lbCSeparator.Text = "Trennzeichen"
        Me.lbCSeparator.TextOnlyEditable = False
        '
        'lbCDecimalSeparator
        '
        Me.lbCDecimalSeparator.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCDecimalSeparator.Editable = False
        Me.lbCDecimalSeparator.FitToGrid = False
        Me.lbCDecimalSeparator.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCDecimalSeparator.FixLanguage = False
        Me.lbCDecimalSeparator.Glass = False
        Me.lbCDecimalSeparator.Heading = False
        Me.lbCDecimalSeparator.HelpKeyword = Nothing
        Me.lbCDecimalSeparator.HelpNamespace = Nothing
        Me.lbCDecimalSeparator.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCDecimalSeparator.HelpString = Nothing
        Me.lbCDecimalSeparator.Location = New System.Drawing.Point(428, 127)
        Me.lbCDecimalSeparator.Mark = False
        Me.lbCDecimalSeparator.Name = "lbCDecimalSeparator"
        Me.lbCDecimalSeparator.ReducedEditable = False
        Me.lbCDecimalSeparator.ShowHelp = False
        Me.lbCDecimalSeparator.Size = New System.Drawing.Size(123, 16)
        Me.lbCDecimalSeparator.TabIndex = 22
        Me.lbCDecimalSeparator.Text = "Dezimalzeichen"
        Me.lbCDecimalSeparator.TextOnlyEditable = False
        '
        'dfCCurrencyName
        '
        Me.dfCCurrencyName.AutoTime = False
        Me.dfCCurrencyName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCurrencyName.Code = Nothing
        Me.dfCCurrencyName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCurrencyName.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCCurrencyName.Editable = False
        Me.dfCCurrencyName.ErrorProvider = True
        Me.dfCCurrencyName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCCurrencyName.FitToGrid = False
        Me.dfCCurrencyName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCurrencyName.FixLanguage = False
        Me.dfCCurrencyName.Format = ""
        Me.dfCCurrencyName.HelpKeyword = Nothing
        Me.dfCCurrencyName.HelpNamespace = Nothing
        Me.dfCCurrencyName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCurrencyName.HelpString = Nothing
        Me.dfCCurrencyName.Location = New System.Drawing.Point(133, 98)
        Me.dfCCurrencyName.Mark = False
        Me.dfCCurrencyName.Mask = ""
        Me.dfCCurrencyName.MaxValue = 0.0R
        Me.dfCCurrencyName.MinValue = 0.0R
        Me.dfCCurrencyName.Name = "dfCCurrencyName"
        Me.dfCCurrencyName.OldName = ""
        Me.dfCCurrencyName.PrimaryKey = False
        Me.dfCCurrencyName.PrimaryKeyIndex = 0
        Me.dfCCurrencyName.ReadOnly = True
        Me.dfCCurrencyName.ReadOnlyField = True
        Me.dfCCurrencyName.ReducedEditable = False
        Me.dfCCurrencyName.ShowHelp = False
        Me.dfCCurrencyName.Size = New System.Drawing.Size(277, 20)
        Me.dfCCurrencyName.SubMask = ""
        Me.dfCCurrencyName.TabIndex = 7
        Me.dfCCurrencyName.TabStop = False
        Me.dfCCurrencyName.TextOnlyEditable = False
        Me.dfCCurrencyName.ToolTipText = ""
        Me.dfCCurrencyName.Valence = 0
        Me.dfCCurrencyName.Value = ""
        '
        'dfCCurrency
        '
        Me.dfCCurrency.AutoTime = False
        Me.dfCCurrency.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCurrency.Code = Nothing
        Me.dfCCurrency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCurrency.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCCurrency.Editable = False
        Me.dfCCurrency.ErrorProvider = True
        Me.dfCCurrency.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCCurrency.FitToGrid = False
        Me.dfCCurrency.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCurrency.FixLanguage = False
        Me.dfCCurrency.Format = ""
        Me.dfCCurrency.HelpKeyword = Nothing
        Me.dfCCurrency.HelpNamespace = Nothing
        Me.dfCCurrency.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCurrency.HelpString = Nothing
        Me.dfCCurrency.Location = New System.Drawing.Point(557, 98)
        Me.dfCCurrency.Mark = False
        Me.dfCCurrency.Mask = ""
        Me.dfCCurrency.MaxValue = 0.0R
        Me.dfCCurrency.MinValue = 0.0R
        Me.dfCCurrency.Name = "dfCCurrency"
        Me.dfCCurrency.OldName = ""
        Me.dfCCurrency.PrimaryKey = False
        Me.dfCCurrency.PrimaryKeyIndex = 0
        Me.dfCCurrency.ReadOnly = True
        Me.dfCCurrency.ReadOnlyField = True
        Me.dfCCurrency.ReducedEditable = False
        Me.dfCCurrency.ShowHelp = False
        Me.dfCCurrency.Size = New System.Drawing.Size(277, 20)
        Me.dfCCurrency.SubMask = ""
        Me.dfCCurrency.TabIndex = 21
        Me.dfCCurrency.TabStop = False
        Me.dfCCurrency.TextOnlyEditable = False
        Me.dfCCurrency.ToolTipText = ""
        Me.dfCCurrency.Valence = 0
        Me.dfCCurrency.Value = ""
        '
        'lbCCurrencyName
        '
        Me.lbCCurrencyName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCCurrencyName.Editable = False
        Me.lbCCurrencyName.FitToGrid = False
        Me.lbCCurrencyName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCurrencyName.FixLanguage = False
        Me.lbCCurrencyName.Glass = False
        Me.lbCCurrencyName.Heading = False
        Me.lbCCurrencyName.HelpKeyword = Nothing
        Me.lbCCurrencyName.HelpNamespace = Nothing
        Me.lbCCurrencyName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCurrencyName.HelpString = Nothing
        Me.lbCCurrencyName.Location = New System.Drawing.Point(6, 101)
        Me.lbCCurrencyName.Mark = False
        Me.lbCCurrencyName.Name = "lbCCurrencyName"
        Me.lbCCurrencyName.ReducedEditable = False
        Me.lbCCurrencyName.ShowHelp = False
        Me.lbCCurrencyName.Size = New System.Drawing.Size(121, 16)
        Me.lbCCurrencyName.TabIndex = 6
        Me.lbCCurrencyName.Text = "Währung"
        Me.lbCCurrencyName.TextOnlyEditable = False
        '
        'lbCCurrency
        '
        Me.lbCCurrency.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCCurrency.Editable = False
        Me.lbCCurrency.FitToGrid = False
        Me.lbCCurrency.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCurrency.FixLanguage = False
        Me.lbCCurrency.Glass = False
        Me.lbCCurrency.Heading = False
        Me.lbCCurrency.HelpKeyword = Nothing
        Me.lbCCurrency.HelpNamespace = Nothing
        Me.lbCCurrency.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCurrency.HelpString = Nothing
        Me.lbCCurrency.Location = New System.Drawing.Point(428, 101)
        Me.lbCCurrency.Mark = False
        Me.lbCCurrency.Name = "lbCCurrency"
        Me.lbCCurrency.ReducedEditable = False
        Me.lbCCurrency.ShowHelp = False
        Me.lbCCurrency.Size = New System.Drawing.Size(123, 16)
        Me.lbCCurrency.TabIndex = 20
        Me.lbCCurrency.Text = "Währung Kurzzeichen"
        Me.lbCCurrency.TextOnlyEditable = False
        '
        'dfCCultureShortName
        '
        Me.dfCCultureShortName.AutoTime = False
        Me.dfCCultureShortName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCultureShortName.Code = Nothing
        Me.dfCCultureShortName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCultureShortName.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCCultureShortName.Editable = False
        Me.dfCCultureShortName.ErrorProvider = True
        Me.dfCCultureShortName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCCultureShortName.FitToGrid = False
        Me.dfCCultureShortName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCultureShortName.FixLanguage = False
        Me.dfCCultureShortName.Format = ""
        Me.dfCCultureShortName.HelpKeyword = Nothing
        Me.dfCCultureShortName.HelpNamespace = Nothing
        Me.dfCCultureShortName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCultureShortName.HelpString = Nothing
        Me.dfCCultureShortName.Location = New System.Drawing.Point(557, 46)
        Me.dfCCultureShortName.Mark = False
        Me.dfCCultureShortName.Mask = ""
        Me.dfCCultureShortName.MaxValue = 0.0R
        Me.dfCCultureShortName.MinValue = 0.0R
        Me.dfCCultureShortName.Name = "dfCCultureShortName"
        Me.dfCCultureShortName.OldName = ""
        Me.dfCCultureShortName.PrimaryKey = False
        Me.dfCCultureShortName.PrimaryKeyIndex = 0
        Me.dfCCultureShortName.ReadOnly = True
        Me.dfCCultureShortName.ReadOnlyField = True
        Me.dfCCultureShortName.ReducedEditable = False
        Me.dfCCultureShortName.ShowHelp = False
        Me.dfCCultureShortName.Size = New System.Drawing.Size(277, 20)
        Me.dfCCultureShortName.SubMask = ""
        Me.dfCCultureShortName.TabIndex = 17
        Me.dfCCultureShortName.TabStop = False
        Me.dfCCultureShortName.TextOnlyEditable = False
        Me.dfCCultureShortName.ToolTipText = ""
        Me.dfCCultureShortName.Valence = 0
        Me.dfCCultureShortName.Value = ""
        '
        'lbCCultureShortName
        '
        Me.lbCCultureShortName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCCultureShortName.Editable = False
        Me.lbCCultureShortName.FitToGrid = False
        Me.lbCCultureShortName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCultureShortName.FixLanguage = False
        Me.lbCCultureShortName.Glass = False
        Me.lbCCultureShortName.Heading = False
        Me.lbCCultureShortName.HelpKeyword = Nothing
        Me.lbCCultureShortName.HelpNamespace = Nothing
        Me.lbCCultureShortName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCultureShortName.HelpString = Nothing
        Me.lbCCultureShortName.Location = New System.Drawing.Point(428, 49)
        Me.lbCCultureShortName.Mark = False
        Me.lbCCultureShortName.Name = "lbCCultureShortName"
        Me.lbCCultureShortName.ReducedEditable = False
        Me.lbCCultureShortName.ShowHelp = False
        Me.lbCCultureShortName.Size = New System.Drawing.Size(123, 16)
        Me.lbCCultureShortName.TabIndex = 16
        Me.lbCCultureShortName.Text = "Kurzzeichen"
        Me.lbCCultureShortName.TextOnlyEditable = False
        '
        'dfCCultureID
        '
        Me.dfCCultureID.AutoTime = False
        Me.dfCCultureID.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCultureID.Code = Nothing
        Me.dfCCultureID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCultureID.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCCultureID.Editable = False
        Me.dfCCultureID.ErrorProvider = True
        Me.dfCCultureID.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCCultureID.FitToGrid = False
        Me.dfCCultureID.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCultureID.FixLanguage = False
        Me.dfCCultureID.Format = ""
        Me.dfCCultureID.HelpKeyword = Nothing
        Me.dfCCultureID.HelpNamespace = Nothing
        Me.dfCCultureID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCultureID.HelpString = Nothing
        Me.dfCCultureID.Location = New System.Drawing.Point(133, 46)
        Me.dfCCultureID.Mark = False
        Me.dfCCultureID.Mask = ""
        Me.dfCCultureID.MaxValue = 0.0R
        Me.dfCCultureID.MinValue = 0.0R
        Me.dfCCultureID.Name = "dfCCultureID"
        Me.dfCCultureID.OldName = ""
        Me.dfCCultureID.PrimaryKey = False
        Me.dfCCultureID.PrimaryKeyIndex = 0
        Me.dfCCultureID.ReadOnly = True
        Me.dfCCultureID.ReadOnlyField = True
        Me.dfCCultureID.ReducedEditable = False
        Me.dfCCultureID.ShowHelp = False
        Me.dfCCultureID.Size = New System.Drawing.Size(277, 20)
        Me.dfCCultureID.SubMask = ""
        Me.dfCCultureID.TabIndex = 3
        Me.dfCCultureID.TabStop = False
        Me.dfCCultureID.TextOnlyEditable = False
        Me.dfCCultureID.ToolTipText = ""
        Me.dfCCultureID.Valence = 0
        Me.dfCCultureID.Value = ""
        '
        'lbCCultureID
        '
        Me.lbCCultureID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCCultureID.Editable = False
        Me.lbCCultureID.FitToGrid = False
        Me.lbCCultureID.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCultureID.FixLanguage = False
        Me.lbCCultureID.Glass = False
        Me.lbCCultureID.Heading = False
        Me.lbCCultureID.HelpKeyword = Nothing
        Me.lbCCultureID.HelpNamespace = Nothing
        Me.lbCCultureID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCultureID.HelpString = Nothing
        Me.lbCCultureID.Location = New System.Drawing.Point(6, 49)
        Me.lbCCultureID.Mark = False
        Me.lbCCultureID.Name = "lbCCultureID"
        Me.lbCCultureID.ReducedEditable = False
        Me.lbCCultureID.ShowHelp = False
        Me.lbCCultureID.Size = New System.Drawing.Size(121, 16)
        Me.lbCCultureID.TabIndex = 2
        Me.lbCCultureID.Text = "Kultur"
        Me.lbCCultureID.TextOnlyEditable = False
        '
        'dfCName
        '
        Me.dfCName.AutoTime = False
        Me.dfCName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCName.Code = Nothing
        Me.dfCName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCName.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCName.Editable = False
        Me.dfCName.ErrorProvider = True
        Me.dfCName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCName.FitToGrid = False
        Me.dfCName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCName.FixLanguage = False
        Me.dfCName.Format = ""
        Me.dfCName.HelpKeyword = Nothing
        Me.dfCName.HelpNamespace = Nothing
        Me.dfCName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCName.HelpString = Nothing
        Me.dfCName.Location = New System.Drawing.Point(133, 72)
        Me.dfCName.Mark = False
        Me.dfCName.Mask = ""
        Me.dfCName.MaxValue = 0.0R
        Me.dfCName.MinValue = 0.0R
        Me.dfCName.Name = "dfCName"
        Me.dfCName.OldName = ""
        Me.dfCName.PrimaryKey = False
        Me.dfCName.PrimaryKeyIndex = 0
        Me.dfCName.ReadOnly = True
        Me.dfCName.ReadOnlyField = True
        Me.dfCName.ReducedEditable = False
        Me.dfCName.ShowHelp = False
        Me.dfCName.Size = New System.Drawing.Size(277, 20)
        Me.dfCName.SubMask = ""
        Me.dfCName.TabIndex = 5
        Me.dfCName.TabStop = False
        Me.dfCName.TextOnlyEditable = False
        Me.dfCName.ToolTipText = ""
        Me.dfCName.Valence = 0
        Me.dfCName.Value = ""
        '
        'dfCEnglishName
        '
        Me.dfCEnglishName.AutoTime = False
        Me.dfCEnglishName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCEnglishName.Code = Nothing
        Me.dfCEnglishName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCEnglishName.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfCEnglishName.Editable = False
        Me.dfCEnglishName.ErrorProvider = True
        Me.dfCEnglishName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCEnglishName.FitToGrid = False
        Me.dfCEnglishName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCEnglishName.FixLanguage = False
        Me.dfCEnglishName.Format = ""
        Me.dfCEnglishName.HelpKeyword = Nothing
        Me.dfCEnglishName.HelpNamespace = Nothing
        Me.dfCEnglishName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCEnglishName.HelpString = Nothing
        Me.dfCEnglishName.Location = New System.Drawing.Point(557, 72)
        Me.dfCEnglishName.Mark = False
        Me.dfCEnglishName.Mask = ""
        Me.dfCEnglishName.MaxValue = 0.0R
        Me.dfCEnglishName.MinValue = 0.0R
        Me.dfCEnglishName.Name = "dfCEnglishName"
        Me.dfCEnglishName.OldName = ""
        Me.dfCEnglishName.PrimaryKey = False
        Me.dfCEnglishName.PrimaryKeyIndex = 0
        Me.dfCEnglishName.ReadOnly = True
        Me.dfCEnglishName.ReadOnlyField = True
        Me.dfCEnglishName.ReducedEditable = False
        Me.dfCEnglishName.ShowHelp = False
        Me.dfCEnglishName.Size = New System.Drawing.Size(277, 20)
        Me.dfCEnglishName.SubMask = ""
        Me.dfCEnglishName.TabIndex = 19
        Me.dfCEnglishName.TabStop = False
        Me.dfCEnglishName.TextOnlyEditable = False
        Me.dfCEnglishName.ToolTipText = ""
        Me.dfCEnglishName.Valence = 0
        Me.dfCEnglishName.Value = ""
        '
        'lbCName
        '
        Me.lbCName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCName.Editable = False
        Me.lbCName.FitToGrid = False
        Me.lbCName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCName.FixLanguage = False
        Me.lbCName.Glass = False
        Me.lbCName.Heading = False
        Me.lbCName.HelpKeyword = Nothing
        Me.lbCName.HelpNamespace = Nothing
        Me.lbCName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCName.HelpString = Nothing
        Me.lbCName.Location = New System.Drawing.Point(6, 75)
        Me.lbCName.Mark = False
        Me.lbCName.Name = "lbCName"
        Me.lbCName.ReducedEditable = False
        Me.lbCName.ShowHelp = False
        Me.lbCName.Size = New System.Drawing.Size(121, 16)
        Me.lbCName.TabIndex = 4
        Me.lbCName.Text = "Name"
        Me.lbCName.TextOnlyEditable = False
        '
        'lbCEnglishName
        '
        Me.lbCEnglishName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCEnglishName.Editable = False
        Me.lbCEnglishName.FitToGrid = False
        Me.lbCEnglishName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCEnglishName.FixLanguage = False
        Me.lbCEnglishName.Glass = False
        Me.lbCEnglishName.Heading = False
        Me.lbCEnglishName.HelpKeyword = Nothing
        Me.lbCEnglishName.HelpNamespace = Nothing
        Me.lbCEnglishName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCEnglishName.HelpString = Nothing
        Me.lbCEnglishName.Location = New System.Drawing.Point(428, 75)
        Me.lbCEnglishName.Mark = False
        Me.lbCEnglishName.Name = "lbCEnglishName"
        Me.lbCEnglishName.ReducedEditable = False
        Me.lbCEnglishName.ShowHelp = False
        Me.lbCEnglishName.Size = New System.Drawing.Size(123, 16)
        Me.lbCEnglishName.TabIndex = 18
        Me.lbCEnglishName.Text = "Internationaler Name"
        Me.lbCEnglishName.TextOnlyEditable = False
        '
        'tpDatabase
        '
        Me.tpDatabase.Controls.Add(Me.frDatabaseUser)
        Me.tpDatabase.Controls.Add(Me.frDatabase)
        Me.tpDatabase.Controls.Add(Me.frActualDatabase)
        Me.tpDatabase.Location = New System.Drawing.Point(4, 22)
        Me.tpDatabase.Name = "tpDatabase"
        Me.tpDatabase.Size = New System.Drawing.Size(849, 447)
        Me.tpDatabase.TabIndex = 6
        Me.tpDatabase.Text = "Datenbank"
        Me.tpDatabase.UseVisualStyleBackColor = True
        '
        'frDatabaseUser
        '
        Me.frDatabaseUser.Controls.Add(Me.dfDatabaseConnection)
        Me.frDatabaseUser.Controls.Add(Me.dfDatabaseUser)
        Me.frDatabaseUser.Controls.Add(Me.lbDatabaseConnection)
        Me.frDatabaseUser.Controls.Add(Me.lbDatabaseUser)
        Me.frDatabaseUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.frDatabaseUser.Editable = False
        Me.frDatabaseUser.FitToGrid = False
        Me.frDatabaseUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDatabaseUser.FixLanguage = False
        Me.frDatabaseUser.Glass = False
        Me.frDatabaseUser.Location = New System.Drawing.Point(5, 361)
        Me.frDatabaseUser.Mark = False
        Me.frDatabaseUser.Name = "frDatabaseUser"
        Me.frDatabaseUser.ReducedEditable = False
        Me.frDatabaseUser.Root = False
        Me.frDatabaseUser.Size = New System.Drawing.Size(840, 80)
        Me.frDatabaseUser.TabIndex = 0
        Me.frDatabaseUser.TabStop = False
        Me.frDatabaseUser.Text = "Datenbankbenutzer"
        Me.frDatabaseUser.TextOnlyEditable = False
        Me.frDatabaseUser.TranslateDeleteQuestion = ""
        '
        'dfDatabaseConnection
        '
        Me.dfDatabaseConnection.AutoTime = False
        Me.dfDatabaseConnection.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseConnection.Code = Nothing
        Me.dfDatabaseConnection.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseConnection.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDatabaseConnection.Editable = False
        Me.dfDatabaseConnection.ErrorProvider = True
        Me.dfDatabaseConnection.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDatabaseConnection.FitToGrid = False
        Me.dfDatabaseConnection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseConnection.FixLanguage = False
        Me.dfDatabaseConnection.Format = ""
        Me.dfDatabaseConnection.HelpKeyword = Nothing
        Me.dfDatabaseConnection.HelpNamespace = Nothing
        Me.dfDatabaseConnection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseConnection.HelpString = Nothing
        Me.dfDatabaseConnection.Location = New System.Drawing.Point(555, 19)
        Me.dfDatabaseConnection.Mark = False
        Me.dfDatabaseConnection.Mask = ""
        Me.dfDatabaseConnection.MaxValue = 0.0R
        Me.dfDatabaseConnection.MinValue = 0.0R
        Me.dfDatabaseConnection.Name = "dfDatabaseConnection"
        Me.dfDatabaseConnection.OldName = ""
        Me.dfDatabaseConnection.PrimaryKey = False
        Me.dfDatabaseConnection.PrimaryKeyIndex = 0
        Me.dfDatabaseConnection.ReadOnly = True
        Me.dfDatabaseConnection.ReadOnlyField = True
        Me.dfDatabaseConnection.ReducedEditable = False
        Me.dfDatabaseConnection.ShowHelp = False
        Me.dfDatabaseConnection.Size = New System.Drawing.Size(279, 20)
        Me.dfDatabaseConnection.SubMask = ""
        Me.dfDatabaseConnection.TabIndex = 3
        Me.dfDatabaseConnection.TabStop = False
        Me.dfDatabaseConnection.TextOnlyEditable = False
        Me.dfDatabaseConnection.ToolTipText = ""
        Me.dfDatabaseConnection.Valence = 0
        Me.dfDatabaseConnection.Value = ""
        '
        'dfDatabaseUser
        '
        Me.dfDatabaseUser.AutoTime = False
        Me.dfDatabaseUser.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseUser.Code = Nothing
        Me.dfDatabaseUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseUser.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDatabaseUser.Editable = False
        Me.dfDatabaseUser.ErrorProvider = True
        Me.dfDatabaseUser.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDatabaseUser.FitToGrid = False
        Me.dfDatabaseUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseUser.FixLanguage = False
        Me.dfDatabaseUser.Format = ""
        Me.dfDatabaseUser.HelpKeyword = Nothing
        Me.dfDatabaseUser.HelpNamespace = Nothing
        Me.dfDatabaseUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseUser.HelpString = Nothing
        Me.dfDatabaseUser.Location = New System.Drawing.Point(133, 19)
        Me.dfDatabaseUser.Mark = False
        Me.dfDatabaseUser.Mask = ""
        Me.dfDatabaseUser.MaxValue = 0.0R
        Me.dfDatabaseUser.MinValue = 0.0R
        Me.dfDatabaseUser.Name = "dfDatabaseUser"
        Me.dfDatabaseUser.OldName = ""
        Me.dfDatabaseUser.PrimaryKey = False
        Me.dfDatabaseUser.PrimaryKeyIndex = 0
        Me.dfDatabaseUser.ReadOnly = True
        Me.dfDatabaseUser.ReadOnlyField = True
        Me.dfDatabaseUser.ReducedEditable = False
        Me.dfDatabaseUser.ShowHelp = False
        Me.dfDatabaseUser.Size = New System.Drawing.Size(277, 20)
        Me.dfDatabaseUser.SubMask = ""
        Me.dfDatabaseUser.TabIndex = 1
        Me.dfDatabaseUser.TabStop = False
        Me.dfDatabaseUser.TextOnlyEditable = False
        Me.dfDatabaseUser.ToolTipText = ""
        Me.dfDatabaseUser.Valence = 0
        Me.dfDatabaseUser.Value = ""
        '
        'lbDatabaseConnection
        '
        Me.lbDatabaseConnection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseConnection.Editable = False
        Me.lbDatabaseConnection.FitToGrid = False
        Me.lbDatabaseConnection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseConnection.FixLanguage = False
        Me.lbDatabaseConnection.Glass = False
        Me.lbDatabaseConnection.Heading = False
        Me.lbDatabaseConnection.HelpKeyword = Nothing
        Me.lbDatabaseConnection.HelpNamespace = Nothing
        Me.lbDatabaseConnection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseConnection.HelpString = Nothing
        Me.lbDatabaseConnection.Location = New System.Drawing.Point(428, 21)
        Me.lbDatabaseConnection.Mark = False
        Me.lbDatabaseConnection.Name = "lbDatabaseConnection"
        Me.lbDatabaseConnection.ReducedEditable = False
        Me.lbDatabaseConnection.ShowHelp = False
        Me.lbDatabaseConnection.Size = New System.Drawing.Size(123, 16)
        Me.lbDatabaseConnection.TabIndex = 2
        Me.lbDatabaseConnection.Text = "Datenbankanmeldung"
        Me.lbDatabaseConnection.TextOnlyEditable = False
        '
        'lbDatabaseUser
        '
        Me.lbDatabaseUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseUser.Editable = False
        Me.lbDatabaseUser.FitToGrid = False
        Me.lbDatabaseUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseUser.FixLanguage = False
        Me.lbDatabaseUser.Glass = False
        Me.lbDatabaseUser.Heading = False
        Me.lbDatabaseUser.HelpKeyword = Nothing
        Me.lbDatabaseUser.HelpNamespace = Nothing
        Me.lbDatabaseUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseUser.HelpString = Nothing
        Me.lbDatabaseUser.Location = New System.Drawing.Point(6, 21)
        Me.lbDatabaseUser.Mark = False
        Me.lbDatabaseUser.Name = "lbDatabaseUser"
        Me.lbDatabaseUser.ReducedEditable = False
        Me.lbDatabaseUser.ShowHelp = False
        Me.lbDatabaseUser.Size = New System.Drawing.Size(121, 16)
        Me.lbDatabaseUser.TabIndex = 0
        Me.lbDatabaseUser.Text = "Benutzername"
        Me.lbDatabaseUser.TextOnlyEditable = False
        '
        'frDatabase
        '
        Me.frDatabase.Controls.Add(Me.coDatabase)
        Me.frDatabase.Controls.Add(Me.lbDatabaseDriver)
        Me.frDatabase.Controls.Add(Me.coDSN)
        Me.frDatabase.Controls.Add(Me.lbDSN)
        Me.frDatabase.Cursor = System.Windows.Forms.Cursors.Default
        Me.frDatabase.Editable = False
        Me.frDatabase.FitToGrid = False
        Me.frDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDatabase.FixLanguage = False
        Me.frDatabase.Glass = False
        Me.frDatabase.Location = New System.Drawing.Point(5, 6)
        Me.frDatabase.Mark = False
        Me.frDatabase.Name = "frDatabase"
        Me.frDatabase.ReducedEditable = False
        Me.frDatabase.Root = False
        Me.frDatabase.Size = New System.Drawing.Size(840, 52)
        Me.frDatabase.TabIndex = 0
        Me.frDatabase.TabStop = False
        Me.frDatabase.Text = "Datenbanken"
        Me.frDatabase.TextOnlyEditable = False
        Me.frDatabase.TranslateDeleteQuestion = ""
        '
        'coDatabase
        '
        Me.coDatabase.AutoCompleteInList = False
        Me.coDatabase.Code = Nothing
        Me.coDatabase.DropDownListAlternativeDrawMode = False
        Me.coDatabase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDatabase.Editable = False
        Me.coDatabase.FitToGrid = False
        Me.coDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDatabase.FixLanguage = False
        Me.coDatabase.HelpKeyword = Nothing
        Me.coDatabase.HelpNamespace = Nothing
        Me.coDatabase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDatabase.HelpString = Nothing
        Me.coDatabase.LanguageBox = False
        Me.coDatabase.Location = New System.Drawing.Point(133, 19)
        Me.coDatabase.Mark = False
        Me.coDatabase.Name = "coDatabase"
        Me.coDatabase.OldName = ""
        Me.coDatabase.PrimaryKey = False
        Me.coDatabase.PrimaryKeyIndex = 0
        Me.coDatabase.PrimayKeyList = False
        Me.coDatabase.PrimayKeyListEmptyEntry = False
        Me.coDatabase.ReadOnly = False
        Me.coDatabase.ReducedEditable = False
        Me.coDatabase.ShowHelp = False
        Me.coDatabase.Size = New System.Drawing.Size(279, 21)
        Me.coDatabase.SqlStatement = Nothing
        Me.coDatabase.TabIndex = 1
        Me.coDatabase.TextOnlyEditable = False
        Me.coDatabase.ToolTipText = ""
        '
        'lbDatabaseDriver
        '
        Me.lbDatabaseDriver.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseDriver.Editable = False
        Me.lbDatabaseDriver.FitToGrid = False
        Me.lbDatabaseDriver.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseDriver.FixLanguage = False
        Me.lbDatabaseDriver.Glass = False
        Me.lbDatabaseDriver.Heading = False
        Me.lbDatabaseDriver.HelpKeyword = Nothing
        Me.lbDatabaseDriver.HelpNamespace = Nothing
        Me.lbDatabaseDriver.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseDriver.HelpString = Nothing
        Me.lbDatabaseDriver.Location = New System.Drawing.Point(6, 21)
        Me.lbDatabaseDriver.Mark = False
        Me.lbDatabaseDriver.Name = "lbDatabaseDriver"
        Me.lbDatabaseDriver.ReducedEditable = False
        Me.lbDatabaseDriver.ShowHelp = False
        Me.lbDatabaseDriver.Size = New System.Drawing.Size(121, 16)
        Me.lbDatabaseDriver.TabIndex = 0
        Me.lbDatabaseDriver.Text = "Datenbanktreiber"
        Me.lbDatabaseDriver.TextOnlyEditable = False
        '
        'coDSN
        '
        Me.coDSN.AutoCompleteInList = False
        Me.coDSN.Code = Nothing
        Me.coDSN.DropDownListAlternativeDrawMode = False
        Me.coDSN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDSN.Editable = False
        Me.coDSN.FitToGrid = False
        Me.coDSN.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDSN.FixLanguage = False
        Me.coDSN.HelpKeyword = Nothing
        Me.coDSN.HelpNamespace = Nothing
        Me.coDSN.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDSN.HelpString = Nothing
        Me.coDSN.LanguageBox = False
        Me.coDSN.Location = New System.Drawing.Point(557, 19)
        Me.coDSN.Mark = False
        Me.coDSN.Name = "coDSN"
        Me.coDSN.OldName = ""
        Me.coDSN.PrimaryKey = False
        Me.coDSN.PrimaryKeyIndex = 0
        Me.coDSN.PrimayKeyList = False
        Me.coDSN.PrimayKeyListEmptyEntry = False
        Me.coDSN.ReadOnly = False
        Me.coDSN.ReducedEditable = False
        Me.coDSN.ShowHelp = False
        Me.coDSN.Size = New System.Drawing.Size(277, 21)
        Me.coDSN.SqlStatement = Nothing
        Me.coDSN.TabIndex = 3
        Me.coDSN.TextOnlyEditable = False
        Me.coDSN.ToolTipText = ""
        '
        'lbDSN
        '
        Me.lbDSN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDSN.Editable = False
        Me.lbDSN.FitToGrid = False
        Me.lbDSN.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDSN.FixLanguage = False
        Me.lbDSN.Glass = False
        Me.lbDSN.Heading = False
        Me.lbDSN.HelpKeyword = Nothing
        Me.lbDSN.HelpNamespace = Nothing
        Me.lbDSN.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDSN.HelpString = Nothing
        Me.lbDSN.Location = New System.Drawing.Point(428, 21)
        Me.lbDSN.Mark = False
        Me.lbDSN.Name = "lbDSN"
        Me.lbDSN.ReducedEditable = False
        Me.lbDSN.ShowHelp = False
        Me.lbDSN.Size = New System.Drawing.Size(123, 16)
        Me.lbDSN.TabIndex = 2
        Me.lbDSN.Text = "Verfügbare ODBC DSN"
        Me.lbDSN.TextOnlyEditable = False
        '
        'frActualDatabase
        '
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseServer)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseServer)
        Me.frActualDatabase.Controls.Add(Me.cbDatabaseRam)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseRam)
        Me.frActualDatabase.Controls.Add(Me.cbDatabaseLocal)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseLocal)
        Me.frActualDatabase.Controls.Add(Me.cbDatabaseUsb)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseUsb)
        Me.frActualDatabase.Controls.Add(Me.cbDatabaseNetworkDrive)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseNetworkDrive)
        Me.frActualDatabase.Controls.Add(Me.coDatabaseViews)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseViews)
        Me.frActualDatabase.Controls.Add(Me.coDatabaseTables)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseTables)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseViewsCount)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseTableCount)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseViewsCount)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseTableCount)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseLogCreateDate)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseLogSize)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseLogCreateDate)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseLogSize)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseCreateDate)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseSize)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseCreateDate)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseSize)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseLogFile)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseLog)
        Me.frActualDatabase.Controls.Add(Me.cbODBC)
        Me.frActualDatabase.Controls.Add(Me.lbODBC)
        Me.frActualDatabase.Controls.Add(Me.cbNetProvider)
        Me.frActualDatabase.Controls.Add(Me.lbNetProvider)
        Me.frActualDatabase.Controls.Add(Me.dfDataSource)
        Me.frActualDatabase.Controls.Add(Me.lbDataSource)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseName)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseName)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseType)
        Me.frActualDatabase.Controls.Add(Me.lbDatabase)
        Me.frActualDatabase.Controls.Add(Me.dfDatabase)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseType)
        Me.frActualDatabase.Cursor = System.Windows.Forms.Cursors.Default
        Me.frActualDatabase.Editable = False
        Me.frActualDatabase.FitToGrid = False
        Me.frActualDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frActualDatabase.FixLanguage = False
        Me.frActualDatabase.Glass = False
        Me.frActualDatabase.Location = New System.Drawing.Point(5, 64)
        Me.frActualDatabase.Mark = False
        Me.frActualDatabase.Name = "frActualDatabase"
        Me.frActualDatabase.ReducedEditable = False
        Me.frActualDatabase.Root = False
        Me.frActualDatabase.Size = New System.Drawing.Size(840, 291)
        Me.frActualDatabase.TabIndex = 2
        Me.frActualDatabase.TabStop = False
        Me.frActualDatabase.Text = "Aktuelle Datenbank"
        Me.frActualDatabase.TextOnlyEditable = False
        Me.frActualDatabase.TranslateDeleteQuestion = ""
        '
        'lbDatabaseServer
        '
        Me.lbDatabaseServer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseServer.Editable = False
        Me.lbDatabaseServer.FitToGrid = False
        Me.lbDatabaseServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseServer.FixLanguage = False
        Me.lbDatabaseServer.Glass = False
        Me.lbDatabaseServer.Heading = False
        Me.lbDatabaseServer.HelpKeyword = Nothing
        Me.lbDatabaseServer.HelpNamespace = Nothing
        Me.lbDatabaseServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseServer.HelpString = Nothing
        Me.lbDatabaseServer.Location = New System.Drawing.Point(6, 76)
        Me.lbDatabaseServer.Mark = False
        Me.lbDatabaseServer.Name = "lbDatabaseServer"
        Me.lbDatabaseServer.ReducedEditable = False
        Me.lbDatabaseServer.ShowHelp = False
        Me.lbDatabaseServer.Size = New System.Drawing.Size(123, 16)
        Me.lbDatabaseServer.TabIndex = 39
        Me.lbDatabaseServer.Text = "Servername"
        Me.lbDatabaseServer.TextOnlyEditable = False
        '
        'dfDatabaseServer
        '
        Me.dfDatabaseServer.AutoTime = False
        Me.dfDatabaseServer.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseServer.Code = Nothing
        Me.dfDatabaseServer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseServer.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDatabaseServer.Editable = False
        Me.dfDatabaseServer.ErrorProvider = True
        Me.dfDatabaseServer.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDatabaseServer.FitToGrid = False
        Me.dfDatabaseServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseServer.FixLanguage = False
        Me.dfDatabaseServer.Format = ""
        Me.dfDatabaseServer.HelpKeyword = Nothing
        Me.dfDatabaseServer.HelpNamespace = Nothing
        Me.dfDatabaseServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseServer.HelpString = Nothing
        Me.dfDatabaseServer.Location = New System.Drawing.Point(133, 74)
        Me.dfDatabaseServer.Mark = False
    End Sub

End Class
