Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'dfNetworkAdapterCurrentBandwidth
        '
        Me.dfNetworkAdapterCurrentBandwidth.ReducedEditable = False
        Me.dfNetworkAdapterCurrentBandwidth.ShowHelp = False
        Me.dfNetworkAdapterCurrentBandwidth.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkAdapterCurrentBandwidth.SubMask = ""
        Me.dfNetworkAdapterCurrentBandwidth.TabIndex = 3
        Me.dfNetworkAdapterCurrentBandwidth.TabStop = False
        Me.dfNetworkAdapterCurrentBandwidth.TextOnlyEditable = False
        Me.dfNetworkAdapterCurrentBandwidth.ToolTipText = ""
        Me.dfNetworkAdapterCurrentBandwidth.Valence = 0
        Me.dfNetworkAdapterCurrentBandwidth.Value = ""
        '
        'lbNetworkAdapterCurrentBandwidth
        '
        Me.lbNetworkAdapterCurrentBandwidth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkAdapterCurrentBandwidth.Editable = False
        Me.lbNetworkAdapterCurrentBandwidth.FitToGrid = False
        Me.lbNetworkAdapterCurrentBandwidth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterCurrentBandwidth.FixLanguage = False
        Me.lbNetworkAdapterCurrentBandwidth.Glass = False
        Me.lbNetworkAdapterCurrentBandwidth.Heading = False
        Me.lbNetworkAdapterCurrentBandwidth.HelpKeyword = Nothing
        Me.lbNetworkAdapterCurrentBandwidth.HelpNamespace = Nothing
        Me.lbNetworkAdapterCurrentBandwidth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterCurrentBandwidth.HelpString = Nothing
        Me.lbNetworkAdapterCurrentBandwidth.Location = New System.Drawing.Point(428, 23)
        Me.lbNetworkAdapterCurrentBandwidth.Mark = False
        Me.lbNetworkAdapterCurrentBandwidth.Name = "lbNetworkAdapterCurrentBandwidth"
        Me.lbNetworkAdapterCurrentBandwidth.ReducedEditable = False
        Me.lbNetworkAdapterCurrentBandwidth.ShowHelp = False
        Me.lbNetworkAdapterCurrentBandwidth.Size = New System.Drawing.Size(62, 16)
        Me.lbNetworkAdapterCurrentBandwidth.TabIndex = 2
        Me.lbNetworkAdapterCurrentBandwidth.Text = "Bandbreite"
        Me.lbNetworkAdapterCurrentBandwidth.TextOnlyEditable = False
        '
        'dfNetworkAdapterReceived
        '
        Me.dfNetworkAdapterReceived.AutoTime = False
        Me.dfNetworkAdapterReceived.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterReceived.Code = Nothing
        Me.dfNetworkAdapterReceived.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterReceived.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkAdapterReceived.Editable = False
        Me.dfNetworkAdapterReceived.ErrorProvider = True
        Me.dfNetworkAdapterReceived.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterReceived.FitToGrid = False
        Me.dfNetworkAdapterReceived.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterReceived.FixLanguage = False
        Me.dfNetworkAdapterReceived.Format = ""
        Me.dfNetworkAdapterReceived.HelpKeyword = Nothing
        Me.dfNetworkAdapterReceived.HelpNamespace = Nothing
        Me.dfNetworkAdapterReceived.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterReceived.HelpString = Nothing
        Me.dfNetworkAdapterReceived.Location = New System.Drawing.Point(557, 47)
        Me.dfNetworkAdapterReceived.Mark = False
        Me.dfNetworkAdapterReceived.Mask = ""
        Me.dfNetworkAdapterReceived.MaxValue = 0.0R
        Me.dfNetworkAdapterReceived.MinValue = 0.0R
        Me.dfNetworkAdapterReceived.Name = "dfNetworkAdapterReceived"
        Me.dfNetworkAdapterReceived.OldName = ""
        Me.dfNetworkAdapterReceived.PrimaryKey = False
        Me.dfNetworkAdapterReceived.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterReceived.ReadOnly = True
        Me.dfNetworkAdapterReceived.ReadOnlyField = True
        Me.dfNetworkAdapterReceived.ReducedEditable = False
        Me.dfNetworkAdapterReceived.ShowHelp = False
        Me.dfNetworkAdapterReceived.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkAdapterReceived.SubMask = ""
        Me.dfNetworkAdapterReceived.TabIndex = 15
        Me.dfNetworkAdapterReceived.TabStop = False
        Me.dfNetworkAdapterReceived.TextOnlyEditable = False
        Me.dfNetworkAdapterReceived.ToolTipText = ""
        Me.dfNetworkAdapterReceived.Valence = 0
        Me.dfNetworkAdapterReceived.Value = ""
        '
        'dfNetworkAdapterSent
        '
        Me.dfNetworkAdapterSent.AutoTime = False
        Me.dfNetworkAdapterSent.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterSent.Code = Nothing
        Me.dfNetworkAdapterSent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterSent.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkAdapterSent.Editable = False
        Me.dfNetworkAdapterSent.ErrorProvider = True
        Me.dfNetworkAdapterSent.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterSent.FitToGrid = False
        Me.dfNetworkAdapterSent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterSent.FixLanguage = False
        Me.dfNetworkAdapterSent.Format = ""
        Me.dfNetworkAdapterSent.HelpKeyword = Nothing
        Me.dfNetworkAdapterSent.HelpNamespace = Nothing
        Me.dfNetworkAdapterSent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterSent.HelpString = Nothing
        Me.dfNetworkAdapterSent.Location = New System.Drawing.Point(557, 73)
        Me.dfNetworkAdapterSent.Mark = False
        Me.dfNetworkAdapterSent.Mask = ""
        Me.dfNetworkAdapterSent.MaxValue = 0.0R
        Me.dfNetworkAdapterSent.MinValue = 0.0R
        Me.dfNetworkAdapterSent.Name = "dfNetworkAdapterSent"
        Me.dfNetworkAdapterSent.OldName = ""
        Me.dfNetworkAdapterSent.PrimaryKey = False
        Me.dfNetworkAdapterSent.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterSent.ReadOnly = True
        Me.dfNetworkAdapterSent.ReadOnlyField = True
        Me.dfNetworkAdapterSent.ReducedEditable = False
        Me.dfNetworkAdapterSent.ShowHelp = False
        Me.dfNetworkAdapterSent.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkAdapterSent.SubMask = ""
        Me.dfNetworkAdapterSent.TabIndex = 19
        Me.dfNetworkAdapterSent.TabStop = False
        Me.dfNetworkAdapterSent.TextOnlyEditable = False
        Me.dfNetworkAdapterSent.ToolTipText = ""
        Me.dfNetworkAdapterSent.Valence = 0
        Me.dfNetworkAdapterSent.Value = ""
        '
        'lbNetworkAdapterReceived
        '
        Me.lbNetworkAdapterReceived.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkAdapterReceived.Editable = False
        Me.lbNetworkAdapterReceived.FitToGrid = False
        Me.lbNetworkAdapterReceived.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterReceived.FixLanguage = False
        Me.lbNetworkAdapterReceived.Glass = False
        Me.lbNetworkAdapterReceived.Heading = False
        Me.lbNetworkAdapterReceived.HelpKeyword = Nothing
        Me.lbNetworkAdapterReceived.HelpNamespace = Nothing
        Me.lbNetworkAdapterReceived.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterReceived.HelpString = Nothing
        Me.lbNetworkAdapterReceived.Location = New System.Drawing.Point(428, 49)
        Me.lbNetworkAdapterReceived.Mark = False
        Me.lbNetworkAdapterReceived.Name = "lbNetworkAdapterReceived"
        Me.lbNetworkAdapterReceived.ReducedEditable = False
        Me.lbNetworkAdapterReceived.ShowHelp = False
        Me.lbNetworkAdapterReceived.Size = New System.Drawing.Size(121, 16)
        Me.lbNetworkAdapterReceived.TabIndex = 14
        Me.lbNetworkAdapterReceived.Text = "Eingehende Daten/s"
        Me.lbNetworkAdapterReceived.TextOnlyEditable = False
        '
        'lbNetworkAdapterSent
        '
        Me.lbNetworkAdapterSent.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkAdapterSent.Editable = False
        Me.lbNetworkAdapterSent.FitToGrid = False
        Me.lbNetworkAdapterSent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterSent.FixLanguage = False
        Me.lbNetworkAdapterSent.Glass = False
        Me.lbNetworkAdapterSent.Heading = False
        Me.lbNetworkAdapterSent.HelpKeyword = Nothing
        Me.lbNetworkAdapterSent.HelpNamespace = Nothing
        Me.lbNetworkAdapterSent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterSent.HelpString = Nothing
        Me.lbNetworkAdapterSent.Location = New System.Drawing.Point(428, 75)
        Me.lbNetworkAdapterSent.Mark = False
        Me.lbNetworkAdapterSent.Name = "lbNetworkAdapterSent"
        Me.lbNetworkAdapterSent.ReducedEditable = False
        Me.lbNetworkAdapterSent.ShowHelp = False
        Me.lbNetworkAdapterSent.Size = New System.Drawing.Size(121, 16)
        Me.lbNetworkAdapterSent.TabIndex = 18
        Me.lbNetworkAdapterSent.Text = "Ausgehende Daten/s"
        Me.lbNetworkAdapterSent.TextOnlyEditable = False
        '
        'coNetworkAdapter
        '
        Me.coNetworkAdapter.AutoCompleteInList = False
        Me.coNetworkAdapter.Code = Nothing
        Me.coNetworkAdapter.DropDownListAlternativeDrawMode = False
        Me.coNetworkAdapter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coNetworkAdapter.Editable = False
        Me.coNetworkAdapter.FitToGrid = False
        Me.coNetworkAdapter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coNetworkAdapter.FixLanguage = False
        Me.coNetworkAdapter.HelpKeyword = Nothing
        Me.coNetworkAdapter.HelpNamespace = Nothing
        Me.coNetworkAdapter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coNetworkAdapter.HelpString = Nothing
        Me.coNetworkAdapter.LanguageBox = False
        Me.coNetworkAdapter.Location = New System.Drawing.Point(133, 21)
        Me.coNetworkAdapter.Mark = False
        Me.coNetworkAdapter.Name = "coNetworkAdapter"
        Me.coNetworkAdapter.OldName = ""
        Me.coNetworkAdapter.PrimaryKey = False
        Me.coNetworkAdapter.PrimaryKeyIndex = 0
        Me.coNetworkAdapter.PrimayKeyList = False
        Me.coNetworkAdapter.PrimayKeyListEmptyEntry = False
        Me.coNetworkAdapter.ReadOnly = False
        Me.coNetworkAdapter.ReducedEditable = False
        Me.coNetworkAdapter.ShowHelp = False
        Me.coNetworkAdapter.Size = New System.Drawing.Size(277, 21)
        Me.coNetworkAdapter.SqlStatement = Nothing
        Me.coNetworkAdapter.TabIndex = 1
        Me.coNetworkAdapter.TextOnlyEditable = False
        Me.coNetworkAdapter.ToolTipText = ""
        '
        'dfNetworkAdapter
        '
        Me.dfNetworkAdapter.Cursor = System.Windows.Forms.Cursors.Default
        Me.dfNetworkAdapter.Editable = False
        Me.dfNetworkAdapter.FitToGrid = False
        Me.dfNetworkAdapter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapter.FixLanguage = False
        Me.dfNetworkAdapter.Glass = False
        Me.dfNetworkAdapter.Heading = False
        Me.dfNetworkAdapter.HelpKeyword = Nothing
        Me.dfNetworkAdapter.HelpNamespace = Nothing
        Me.dfNetworkAdapter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapter.HelpString = Nothing
        Me.dfNetworkAdapter.Location = New System.Drawing.Point(6, 23)
        Me.dfNetworkAdapter.Mark = False
        Me.dfNetworkAdapter.Name = "dfNetworkAdapter"
        Me.dfNetworkAdapter.ReducedEditable = False
        Me.dfNetworkAdapter.ShowHelp = False
        Me.dfNetworkAdapter.Size = New System.Drawing.Size(93, 16)
        Me.dfNetworkAdapter.TabIndex = 0
        Me.dfNetworkAdapter.Text = "Netzwerkkarten"
        Me.dfNetworkAdapter.TextOnlyEditable = False
        '
        'dfNetworkAdapterMaxReceived
        '
        Me.dfNetworkAdapterMaxReceived.AutoTime = False
        Me.dfNetworkAdapterMaxReceived.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterMaxReceived.Code = Nothing
        Me.dfNetworkAdapterMaxReceived.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterMaxReceived.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkAdapterMaxReceived.Editable = False
        Me.dfNetworkAdapterMaxReceived.ErrorProvider = True
        Me.dfNetworkAdapterMaxReceived.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterMaxReceived.FitToGrid = False
        Me.dfNetworkAdapterMaxReceived.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterMaxReceived.FixLanguage = False
        Me.dfNetworkAdapterMaxReceived.Format = ""
        Me.dfNetworkAdapterMaxReceived.HelpKeyword = Nothing
        Me.dfNetworkAdapterMaxReceived.HelpNamespace = Nothing
        Me.dfNetworkAdapterMaxReceived.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterMaxReceived.HelpString = Nothing
        Me.dfNetworkAdapterMaxReceived.Location = New System.Drawing.Point(763, 47)
        Me.dfNetworkAdapterMaxReceived.Mark = False
        Me.dfNetworkAdapterMaxReceived.Mask = ""
        Me.dfNetworkAdapterMaxReceived.MaxValue = 0.0R
        Me.dfNetworkAdapterMaxReceived.MinValue = 0.0R
        Me.dfNetworkAdapterMaxReceived.Name = "dfNetworkAdapterMaxReceived"
        Me.dfNetworkAdapterMaxReceived.OldName = ""
        Me.dfNetworkAdapterMaxReceived.PrimaryKey = False
        Me.dfNetworkAdapterMaxReceived.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterMaxReceived.ReadOnly = True
        Me.dfNetworkAdapterMaxReceived.ReadOnlyField = True
        Me.dfNetworkAdapterMaxReceived.ReducedEditable = False
        Me.dfNetworkAdapterMaxReceived.ShowHelp = False
        Me.dfNetworkAdapterMaxReceived.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkAdapterMaxReceived.SubMask = ""
        Me.dfNetworkAdapterMaxReceived.TabIndex = 17
        Me.dfNetworkAdapterMaxReceived.TabStop = False
        Me.dfNetworkAdapterMaxReceived.TextOnlyEditable = False
        Me.dfNetworkAdapterMaxReceived.ToolTipText = ""
        Me.dfNetworkAdapterMaxReceived.Valence = 0
        Me.dfNetworkAdapterMaxReceived.Value = ""
        '
        'dfNetworkAdapterMaxSent
        '
        Me.dfNetworkAdapterMaxSent.AutoTime = False
        Me.dfNetworkAdapterMaxSent.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterMaxSent.Code = Nothing
        Me.dfNetworkAdapterMaxSent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterMaxSent.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkAdapterMaxSent.Editable = False
        Me.dfNetworkAdapterMaxSent.ErrorProvider = True
        Me.dfNetworkAdapterMaxSent.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterMaxSent.FitToGrid = False
        Me.dfNetworkAdapterMaxSent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterMaxSent.FixLanguage = False
        Me.dfNetworkAdapterMaxSent.Format = ""
        Me.dfNetworkAdapterMaxSent.HelpKeyword = Nothing
        Me.dfNetworkAdapterMaxSent.HelpNamespace = Nothing
        Me.dfNetworkAdapterMaxSent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterMaxSent.HelpString = Nothing
        Me.dfNetworkAdapterMaxSent.Location = New System.Drawing.Point(763, 73)
        Me.dfNetworkAdapterMaxSent.Mark = False
        Me.dfNetworkAdapterMaxSent.Mask = ""
        Me.dfNetworkAdapterMaxSent.MaxValue = 0.0R
        Me.dfNetworkAdapterMaxSent.MinValue = 0.0R
        Me.dfNetworkAdapterMaxSent.Name = "dfNetworkAdapterMaxSent"
        Me.dfNetworkAdapterMaxSent.OldName = ""
        Me.dfNetworkAdapterMaxSent.PrimaryKey = False
        Me.dfNetworkAdapterMaxSent.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterMaxSent.ReadOnly = True
        Me.dfNetworkAdapterMaxSent.ReadOnlyField = True
        Me.dfNetworkAdapterMaxSent.ReducedEditable = False
        Me.dfNetworkAdapterMaxSent.ShowHelp = False
        Me.dfNetworkAdapterMaxSent.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkAdapterMaxSent.SubMask = ""
        Me.dfNetworkAdapterMaxSent.TabIndex = 21
        Me.dfNetworkAdapterMaxSent.TabStop = False
        Me.dfNetworkAdapterMaxSent.TextOnlyEditable = False
        Me.dfNetworkAdapterMaxSent.ToolTipText = ""
        Me.dfNetworkAdapterMaxSent.Valence = 0
        Me.dfNetworkAdapterMaxSent.Value = ""
        '
        'lbNetworkAdapterMaxReceived
        '
        Me.lbNetworkAdapterMaxReceived.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkAdapterMaxReceived.Editable = False
        Me.lbNetworkAdapterMaxReceived.FitToGrid = False
        Me.lbNetworkAdapterMaxReceived.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterMaxReceived.FixLanguage = False
        Me.lbNetworkAdapterMaxReceived.Glass = False
        Me.lbNetworkAdapterMaxReceived.Heading = False
        Me.lbNetworkAdapterMaxReceived.HelpKeyword = Nothing
        Me.lbNetworkAdapterMaxReceived.HelpNamespace = Nothing
        Me.lbNetworkAdapterMaxReceived.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterMaxReceived.HelpString = Nothing
        Me.lbNetworkAdapterMaxReceived.Location = New System.Drawing.Point(651, 49)
        Me.lbNetworkAdapterMaxReceived.Mark = False
        Me.lbNetworkAdapterMaxReceived.Name = "lbNetworkAdapterMaxReceived"
        Me.lbNetworkAdapterMaxReceived.ReducedEditable = False
        Me.lbNetworkAdapterMaxReceived.ShowHelp = False
        Me.lbNetworkAdapterMaxReceived.Size = New System.Drawing.Size(100, 16)
        Me.lbNetworkAdapterMaxReceived.TabIndex = 16
        Me.lbNetworkAdapterMaxReceived.Text = "max. Daten/s"
        Me.lbNetworkAdapterMaxReceived.TextOnlyEditable = False
        '
        'lbNetworkAdapterMaxSent
        '
        Me.lbNetworkAdapterMaxSent.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkAdapterMaxSent.Editable = False
        Me.lbNetworkAdapterMaxSent.FitToGrid = False
        Me.lbNetworkAdapterMaxSent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterMaxSent.FixLanguage = False
        Me.lbNetworkAdapterMaxSent.Glass = False
        Me.lbNetworkAdapterMaxSent.Heading = False
        Me.lbNetworkAdapterMaxSent.HelpKeyword = Nothing
        Me.lbNetworkAdapterMaxSent.HelpNamespace = Nothing
        Me.lbNetworkAdapterMaxSent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterMaxSent.HelpString = Nothing
        Me.lbNetworkAdapterMaxSent.Location = New System.Drawing.Point(651, 75)
        Me.lbNetworkAdapterMaxSent.Mark = False
        Me.lbNetworkAdapterMaxSent.Name = "lbNetworkAdapterMaxSent"
        Me.lbNetworkAdapterMaxSent.ReducedEditable = False
        Me.lbNetworkAdapterMaxSent.ShowHelp = False
        Me.lbNetworkAdapterMaxSent.Size = New System.Drawing.Size(98, 16)
        Me.lbNetworkAdapterMaxSent.TabIndex = 20
        Me.lbNetworkAdapterMaxSent.Text = "max. Daten/s"
        Me.lbNetworkAdapterMaxSent.TextOnlyEditable = False
        '
        'frNetworkTcp6
        '
        Me.frNetworkTcp6.Controls.Add(Me.dfNetworkMaxRetransmittedTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.lbNetworkRetransmittedTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.lbNetworkMaxRetransmittedTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.dfNetworkRetransmittedTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.dfNetworkMaxReceived6)
        Me.frNetworkTcp6.Controls.Add(Me.lbNetworkReceivedTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.dfNetworkMaxSend6)
        Me.frNetworkTcp6.Controls.Add(Me.lbNetworkMaxReceived6)
        Me.frNetworkTcp6.Controls.Add(Me.lbNetworkSentTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.lbNetworkMaxSentTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.dfNetworkReceived6)
        Me.frNetworkTcp6.Controls.Add(Me.dfNetworkSend6)
        Me.frNetworkTcp6.Cursor = System.Windows.Forms.Cursors.Default
        Me.frNetworkTcp6.Editable = False
        Me.frNetworkTcp6.FitToGrid = False
        Me.frNetworkTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frNetworkTcp6.FixLanguage = False
        Me.frNetworkTcp6.Glass = False
        Me.frNetworkTcp6.Location = New System.Drawing.Point(429, 340)
        Me.frNetworkTcp6.Mark = False
        Me.frNetworkTcp6.Name = "frNetworkTcp6"
        Me.frNetworkTcp6.ReducedEditable = False
        Me.frNetworkTcp6.Root = False
        Me.frNetworkTcp6.Size = New System.Drawing.Size(416, 100)
        Me.frNetworkTcp6.TabIndex = 4
        Me.frNetworkTcp6.TabStop = False
        Me.frNetworkTcp6.Text = "TCP 6"
        Me.frNetworkTcp6.TextOnlyEditable = False
        Me.frNetworkTcp6.TranslateDeleteQuestion = ""
        '
        'dfNetworkMaxRetransmittedTcp6
        '
        Me.dfNetworkMaxRetransmittedTcp6.AutoTime = False
        Me.dfNetworkMaxRetransmittedTcp6.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkMaxRetransmittedTcp6.Code = Nothing
        Me.dfNetworkMaxRetransmittedTcp6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkMaxRetransmittedTcp6.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkMaxRetransmittedTcp6.Editable = False
        Me.dfNetworkMaxRetransmittedTcp6.ErrorProvider = True
        Me.dfNetworkMaxRetransmittedTcp6.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkMaxRetransmittedTcp6.FitToGrid = False
        Me.dfNetworkMaxRetransmittedTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkMaxRetransmittedTcp6.FixLanguage = False
        Me.dfNetworkMaxRetransmittedTcp6.Format = ""
        Me.dfNetworkMaxRetransmittedTcp6.HelpKeyword = Nothing
        Me.dfNetworkMaxRetransmittedTcp6.HelpNamespace = Nothing
        Me.dfNetworkMaxRetransmittedTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkMaxRetransmittedTcp6.HelpString = Nothing
        Me.dfNetworkMaxRetransmittedTcp6.Location = New System.Drawing.Point(339, 69)
        Me.dfNetworkMaxRetransmittedTcp6.Mark = False
        Me.dfNetworkMaxRetransmittedTcp6.Mask = ""
        Me.dfNetworkMaxRetransmittedTcp6.MaxValue = 0.0R
        Me.dfNetworkMaxRetransmittedTcp6.MinValue = 0.0R
        Me.dfNetworkMaxRetransmittedTcp6.Name = "dfNetworkMaxRetransmittedTcp6"
        Me.dfNetworkMaxRetransmittedTcp6.OldName = ""
        Me.dfNetworkMaxRetransmittedTcp6.PrimaryKey = False
        Me.dfNetworkMaxRetransmittedTcp6.PrimaryKeyIndex = 0
        Me.dfNetworkMaxRetransmittedTcp6.ReadOnly = True
        Me.dfNetworkMaxRetransmittedTcp6.ReadOnlyField = True
        Me.dfNetworkMaxRetransmittedTcp6.ReducedEditable = False
        Me.dfNetworkMaxRetransmittedTcp6.ShowHelp = False
        Me.dfNetworkMaxRetransmittedTcp6.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkMaxRetransmittedTcp6.SubMask = ""
        Me.dfNetworkMaxRetransmittedTcp6.TabIndex = 11
        Me.dfNetworkMaxRetransmittedTcp6.TabStop = False
        Me.dfNetworkMaxRetransmittedTcp6.TextOnlyEditable = False
        Me.dfNetworkMaxRetransmittedTcp6.ToolTipText = ""
        Me.dfNetworkMaxRetransmittedTcp6.Valence = 0
        Me.dfNetworkMaxRetransmittedTcp6.Value = ""
        '
        'lbNetworkRetransmittedTcp6
        '
        Me.lbNetworkRetransmittedTcp6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkRetransmittedTcp6.Editable = False
        Me.lbNetworkRetransmittedTcp6.FitToGrid = False
        Me.lbNetworkRetransmittedTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkRetransmittedTcp6.FixLanguage = False
        Me.lbNetworkRetransmittedTcp6.Glass = False
        Me.lbNetworkRetransmittedTcp6.Heading = False
        Me.lbNetworkRetransmittedTcp6.HelpKeyword = Nothing
        Me.lbNetworkRetransmittedTcp6.HelpNamespace = Nothing
        Me.lbNetworkRetransmittedTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkRetransmittedTcp6.HelpString = Nothing
        Me.lbNetworkRetransmittedTcp6.Location = New System.Drawing.Point(6, 71)
        Me.lbNetworkRetransmittedTcp6.Mark = False
        Me.lbNetworkRetransmittedTcp6.Name = "lbNetworkRetransmittedTcp6"
        Me.lbNetworkRetransmittedTcp6.ReducedEditable = False
        Me.lbNetworkRetransmittedTcp6.ShowHelp = False
        Me.lbNetworkRetransmittedTcp6.Size = New System.Drawing.Size(121, 16)
        Me.lbNetworkRetransmittedTcp6.TabIndex = 8
        Me.lbNetworkRetransmittedTcp6.Text = "Erneut übertragene/s"
        Me.lbNetworkRetransmittedTcp6.TextOnlyEditable = False
        '
        'lbNetworkMaxRetransmittedTcp6
        '
        Me.lbNetworkMaxRetransmittedTcp6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkMaxRetransmittedTcp6.Editable = False
        Me.lbNetworkMaxRetransmittedTcp6.FitToGrid = False
        Me.lbNetworkMaxRetransmittedTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkMaxRetransmittedTcp6.FixLanguage = False
        Me.lbNetworkMaxRetransmittedTcp6.Glass = False
        Me.lbNetworkMaxRetransmittedTcp6.Heading = False
        Me.lbNetworkMaxRetransmittedTcp6.HelpKeyword = Nothing
        Me.lbNetworkMaxRetransmittedTcp6.HelpNamespace = Nothing
        Me.lbNetworkMaxRetransmittedTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkMaxRetransmittedTcp6.HelpString = Nothing
        Me.lbNetworkMaxRetransmittedTcp6.Location = New System.Drawing.Point(227, 71)
        Me.lbNetworkMaxRetransmittedTcp6.Mark = False
        Me.lbNetworkMaxRetransmittedTcp6.Name = "lbNetworkMaxRetransmittedTcp6"
        Me.lbNetworkMaxRetransmittedTcp6.ReducedEditable = False
        Me.lbNetworkMaxRetransmittedTcp6.ShowHelp = False
        Me.lbNetworkMaxRetransmittedTcp6.Size = New System.Drawing.Size(88, 16)
        Me.lbNetworkMaxRetransmittedTcp6.TabIndex = 10
        Me.lbNetworkMaxRetransmittedTcp6.Text = "max. Pakete/s"
        Me.lbNetworkMaxRetransmittedTcp6.TextOnlyEditable = False
        '
        'dfNetworkRetransmittedTcp6
        '
        Me.dfNetworkRetransmittedTcp6.AutoTime = False
        Me.dfNetworkRetransmittedTcp6.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkRetransmittedTcp6.Code = Nothing
        Me.dfNetworkRetransmittedTcp6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkRetransmittedTcp6.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkRetransmittedTcp6.Editable = False
        Me.dfNetworkRetransmittedTcp6.ErrorProvider = True
        Me.dfNetworkRetransmittedTcp6.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkRetransmittedTcp6.FitToGrid = False
        Me.dfNetworkRetransmittedTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkRetransmittedTcp6.FixLanguage = False
        Me.dfNetworkRetransmittedTcp6.Format = ""
        Me.dfNetworkRetransmittedTcp6.HelpKeyword = Nothing
        Me.dfNetworkRetransmittedTcp6.HelpNamespace = Nothing
        Me.dfNetworkRetransmittedTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkRetransmittedTcp6.HelpString = Nothing
        Me.dfNetworkRetransmittedTcp6.Location = New System.Drawing.Point(133, 69)
        Me.dfNetworkRetransmittedTcp6.Mark = False
        Me.dfNetworkRetransmittedTcp6.Mask = ""
        Me.dfNetworkRetransmittedTcp6.MaxValue = 0.0R
        Me.dfNetworkRetransmittedTcp6.MinValue = 0.0R
        Me.dfNetworkRetransmittedTcp6.Name = "dfNetworkRetransmittedTcp6"
        Me.dfNetworkRetransmittedTcp6.OldName = ""
        Me.dfNetworkRetransmittedTcp6.PrimaryKey = False
        Me.dfNetworkRetransmittedTcp6.PrimaryKeyIndex = 0
        Me.dfNetworkRetransmittedTcp6.ReadOnly = True
        Me.dfNetworkRetransmittedTcp6.ReadOnlyField = True
        Me.dfNetworkRetransmittedTcp6.ReducedEditable = False
        Me.dfNetworkRetransmittedTcp6.ShowHelp = False
        Me.dfNetworkRetransmittedTcp6.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkRetransmittedTcp6.SubMask = ""
        Me.dfNetworkRetransmittedTcp6.TabIndex = 9
        Me.dfNetworkRetransmittedTcp6.TabStop = False
        Me.dfNetworkRetransmittedTcp6.TextOnlyEditable = False
        Me.dfNetworkRetransmittedTcp6.ToolTipText = ""
        Me.dfNetworkRetransmittedTcp6.Valence = 0
        Me.dfNetworkRetransmittedTcp6.Value = ""
        '
        'dfNetworkMaxReceived6
        '
        Me.dfNetworkMaxReceived6.AutoTime = False
        Me.dfNetworkMaxReceived6.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkMaxReceived6.Code = Nothing
        Me.dfNetworkMaxReceived6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkMaxReceived6.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkMaxReceived6.Editable = False
        Me.dfNetworkMaxReceived6.ErrorProvider = True
        Me.dfNetworkMaxReceived6.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkMaxReceived6.FitToGrid = False
        Me.dfNetworkMaxReceived6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkMaxReceived6.FixLanguage = False
        Me.dfNetworkMaxReceived6.Format = ""
        Me.dfNetworkMaxReceived6.HelpKeyword = Nothing
        Me.dfNetworkMaxReceived6.HelpNamespace = Nothing
        Me.dfNetworkMaxReceived6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkMaxReceived6.HelpString = Nothing
        Me.dfNetworkMaxReceived6.Location = New System.Drawing.Point(339, 17)
        Me.dfNetworkMaxReceived6.Mark = False
        Me.dfNetworkMaxReceived6.Mask = ""
        Me.dfNetworkMaxReceived6.MaxValue = 0.0R
        Me.dfNetworkMaxReceived6.MinValue = 0.0R
        Me.dfNetworkMaxReceived6.Name = "dfNetworkMaxReceived6"
        Me.dfNetworkMaxReceived6.OldName = ""
        Me.dfNetworkMaxReceived6.PrimaryKey = False
        Me.dfNetworkMaxReceived6.PrimaryKeyIndex = 0
        Me.dfNetworkMaxReceived6.ReadOnly = True
        Me.dfNetworkMaxReceived6.ReadOnlyField = True
        Me.dfNetworkMaxReceived6.ReducedEditable = False
        Me.dfNetworkMaxReceived6.ShowHelp = False
        Me.dfNetworkMaxReceived6.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkMaxReceived6.SubMask = ""
        Me.dfNetworkMaxReceived6.TabIndex = 3
        Me.dfNetworkMaxReceived6.TabStop = False
        Me.dfNetworkMaxReceived6.TextOnlyEditable = False
        Me.dfNetworkMaxReceived6.ToolTipText = ""
        Me.dfNetworkMaxReceived6.Valence = 0
        Me.dfNetworkMaxReceived6.Value = ""
        '
        'lbNetworkReceivedTcp6
        '
        Me.lbNetworkReceivedTcp6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkReceivedTcp6.Editable = False
        Me.lbNetworkReceivedTcp6.FitToGrid = False
        Me.lbNetworkReceivedTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkReceivedTcp6.FixLanguage = False
        Me.lbNetworkReceivedTcp6.Glass = False
        Me.lbNetworkReceivedTcp6.Heading = False
        Me.lbNetworkReceivedTcp6.HelpKeyword = Nothing
        Me.lbNetworkReceivedTcp6.HelpNamespace = Nothing
        Me.lbNetworkReceivedTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkReceivedTcp6.HelpString = Nothing
        Me.lbNetworkReceivedTcp6.Location = New System.Drawing.Point(6, 19)
        Me.lbNetworkReceivedTcp6.Mark = False
        Me.lbNetworkReceivedTcp6.Name = "lbNetworkReceivedTcp6"
        Me.lbNetworkReceivedTcp6.ReducedEditable = False
        Me.lbNetworkReceivedTcp6.ShowHelp = False
        Me.lbNetworkReceivedTcp6.Size = New System.Drawing.Size(121, 16)
        Me.lbNetworkReceivedTcp6.TabIndex = 0
        Me.lbNetworkReceivedTcp6.Text = "Eingehende Pakete/s"
        Me.lbNetworkReceivedTcp6.TextOnlyEditable = False
        '
        'dfNetworkMaxSend6
        '
        Me.dfNetworkMaxSend6.AutoTime = False
        Me.dfNetworkMaxSend6.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkMaxSend6.Code = Nothing
        Me.dfNetworkMaxSend6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkMaxSend6.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkMaxSend6.Editable = False
        Me.dfNetworkMaxSend6.ErrorProvider = True
        Me.dfNetworkMaxSend6.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkMaxSend6.FitToGrid = False
        Me.dfNetworkMaxSend6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkMaxSend6.FixLanguage = False
        Me.dfNetworkMaxSend6.Format = ""
        Me.dfNetworkMaxSend6.HelpKeyword = Nothing
        Me.dfNetworkMaxSend6.HelpNamespace = Nothing
        Me.dfNetworkMaxSend6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkMaxSend6.HelpString = Nothing
        Me.dfNetworkMaxSend6.Location = New System.Drawing.Point(339, 43)
        Me.dfNetworkMaxSend6.Mark = False
        Me.dfNetworkMaxSend6.Mask = ""
        Me.dfNetworkMaxSend6.MaxValue = 0.0R
        Me.dfNetworkMaxSend6.MinValue = 0.0R
        Me.dfNetworkMaxSend6.Name = "dfNetworkMaxSend6"
        Me.dfNetworkMaxSend6.OldName = ""
        Me.dfNetworkMaxSend6.PrimaryKey = False
        Me.dfNetworkMaxSend6.PrimaryKeyIndex = 0
        Me.dfNetworkMaxSend6.ReadOnly = True
        Me.dfNetworkMaxSend6.ReadOnlyField = True
        Me.dfNetworkMaxSend6.ReducedEditable = False
        Me.dfNetworkMaxSend6.ShowHelp = False
        Me.dfNetworkMaxSend6.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkMaxSend6.SubMask = ""
        Me.dfNetworkMaxSend6.TabIndex = 7
        Me.dfNetworkMaxSend6.TabStop = False
        Me.dfNetworkMaxSend6.TextOnlyEditable = False
        Me.dfNetworkMaxSend6.ToolTipText = ""
        Me.dfNetworkMaxSend6.Valence = 0
        Me.dfNetworkMaxSend6.Value = ""
        '
        'lbNetworkMaxReceived6
        '
        Me.lbNetworkMaxReceived6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkMaxReceived6.Editable = False
        Me.lbNetworkMaxReceived6.FitToGrid = False
        Me.lbNetworkMaxReceived6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkMaxReceived6.FixLanguage = False
        Me.lbNetworkMaxReceived6.Glass = False
        Me.lbNetworkMaxReceived6.Heading = False
        Me.lbNetworkMaxReceived6.HelpKeyword = Nothing
        Me.lbNetworkMaxReceived6.HelpNamespace = Nothing
        Me.lbNetworkMaxReceived6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkMaxReceived6.HelpString = Nothing
        Me.lbNetworkMaxReceived6.Location = New System.Drawing.Point(227, 19)
        Me.lbNetworkMaxReceived6.Mark = False
        Me.lbNetworkMaxReceived6.Name = "lbNetworkMaxReceived6"
        Me.lbNetworkMaxReceived6.ReducedEditable = False
        Me.lbNetworkMaxReceived6.ShowHelp = False
        Me.lbNetworkMaxReceived6.Size = New System.Drawing.Size(88, 16)
        Me.lbNetworkMaxReceived6.TabIndex = 2
        Me.lbNetworkMaxReceived6.Text = "max. Pakete/s"
        Me.lbNetworkMaxReceived6.TextOnlyEditable = False
        '
        'lbNetworkSentTcp6
        '
        Me.lbNetworkSentTcp6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkSentTcp6.Editable = False
        Me.lbNetworkSentTcp6.FitToGrid = False
        Me.lbNetworkSentTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkSentTcp6.FixLanguage = False
        Me.lbNetworkSentTcp6.Glass = False
        Me.lbNetworkSentTcp6.Heading = False
        Me.lbNetworkSentTcp6.HelpKeyword = Nothing
        Me.lbNetworkSentTcp6.HelpNamespace = Nothing
        Me.lbNetworkSentTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkSentTcp6.HelpString = Nothing
        Me.lbNetworkSentTcp6.Location = New System.Drawing.Point(6, 45)
        Me.lbNetworkSentTcp6.Mark = False
        Me.lbNetworkSentTcp6.Name = "lbNetworkSentTcp6"
        Me.lbNetworkSentTcp6.ReducedEditable = False
        Me.lbNetworkSentTcp6.ShowHelp = False
        Me.lbNetworkSentTcp6.Size = New System.Drawing.Size(121, 16)
        Me.lbNetworkSentTcp6.TabIndex = 4
        Me.lbNetworkSentTcp6.Text = "Ausgehende Pakete/s"
        Me.lbNetworkSentTcp6.TextOnlyEditable = False
        '
        'lbNetworkMaxSentTcp6
        '
        Me.lbNetworkMaxSentTcp6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkMaxSentTcp6.Editable = False
        Me.lbNetworkMaxSentTcp6.FitToGrid = False
        Me.lbNetworkMaxSentTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkMaxSentTcp6.FixLanguage = False
        Me.lbNetworkMaxSentTcp6.Glass = False
        Me.lbNetworkMaxSentTcp6.Heading = False
        Me.lbNetworkMaxSentTcp6.HelpKeyword = Nothing
        Me.lbNetworkMaxSentTcp6.HelpNamespace = Nothing
        Me.lbNetworkMaxSentTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkMaxSentTcp6.HelpString = Nothing
        Me.lbNetworkMaxSentTcp6.Location = New System.Drawing.Point(227, 45)
        Me.lbNetworkMaxSentTcp6.Mark = False
        Me.lbNetworkMaxSentTcp6.Name = "lbNetworkMaxSentTcp6"
        Me.lbNetworkMaxSentTcp6.ReducedEditable = False
        Me.lbNetworkMaxSentTcp6.ShowHelp = False
        Me.lbNetworkMaxSentTcp6.Size = New System.Drawing.Size(88, 16)
        Me.lbNetworkMaxSentTcp6.TabIndex = 6
        Me.lbNetworkMaxSentTcp6.Text = "max. Pakete/s"
        Me.lbNetworkMaxSentTcp6.TextOnlyEditable = False
        '
        'frNetworkTcp4
        '
        Me.frNetworkTcp4.Controls.Add(Me.dfNetworkMaxRetransmittedTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.lbNetworkMaxRetransmittedTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.dfNetworkRetransmittedTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.lbNetworkRetransmittedTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.dfNetworkMaxReceived)
        Me.frNetworkTcp4.Controls.Add(Me.dfNetworkMaxSent)
        Me.frNetworkTcp4.Controls.Add(Me.lbNetworkMaxReceivedTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.lbNetworkMaxSentTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.dfNetworkReceived)
        Me.frNetworkTcp4.Controls.Add(Me.dfNetworkSent)
        Me.frNetworkTcp4.Controls.Add(Me.lbNetworkReceivedTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.lbNetworkSentTcp4)
        Me.frNetworkTcp4.Cursor = System.Windows.Forms.Cursors.Default
        Me.frNetworkTcp4.Editable = False
        Me.frNetworkTcp4.FitToGrid = False
        Me.frNetworkTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frNetworkTcp4.FixLanguage = False
        Me.frNetworkTcp4.Glass = False
        Me.frNetworkTcp4.Location = New System.Drawing.Point(5, 340)
        Me.frNetworkTcp4.Mark = False
        Me.frNetworkTcp4.Name = "frNetworkTcp4"
        Me.frNetworkTcp4.ReducedEditable = False
        Me.frNetworkTcp4.Root = False
        Me.frNetworkTcp4.Size = New System.Drawing.Size(418, 100)
        Me.frNetworkTcp4.TabIndex = 3
        Me.frNetworkTcp4.TabStop = False
        Me.frNetworkTcp4.Text = "TCP 4"
        Me.frNetworkTcp4.TextOnlyEditable = False
        Me.frNetworkTcp4.TranslateDeleteQuestion = ""
        '
        'dfNetworkMaxRetransmittedTcp4
        '
        Me.dfNetworkMaxRetransmittedTcp4.AutoTime = False
        Me.dfNetworkMaxRetransmittedTcp4.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkMaxRetransmittedTcp4.Code = Nothing
        Me.dfNetworkMaxRetransmittedTcp4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkMaxRetransmittedTcp4.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkMaxRetransmittedTcp4.Editable = False
        Me.dfNetworkMaxRetransmittedTcp4.ErrorProvider = True
        Me.dfNetworkMaxRetransmittedTcp4.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkMaxRetransmittedTcp4.FitToGrid = False
        Me.dfNetworkMaxRetransmittedTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkMaxRetransmittedTcp4.FixLanguage = False
        Me.dfNetworkMaxRetransmittedTcp4.Format = ""
        Me.dfNetworkMaxRetransmittedTcp4.HelpKeyword = Nothing
        Me.dfNetworkMaxRetransmittedTcp4.HelpNamespace = Nothing
        Me.dfNetworkMaxRetransmittedTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkMaxRetransmittedTcp4.HelpString = Nothing
        Me.dfNetworkMaxRetransmittedTcp4.Location = New System.Drawing.Point(339, 69)
        Me.dfNetworkMaxRetransmittedTcp4.Mark = False
        Me.dfNetworkMaxRetransmittedTcp4.Mask = ""
        Me.dfNetworkMaxRetransmittedTcp4.MaxValue = 0.0R
        Me.dfNetworkMaxRetransmittedTcp4.MinValue = 0.0R
        Me.dfNetworkMaxRetransmittedTcp4.Name = "dfNetworkMaxRetransmittedTcp4"
        Me.dfNetworkMaxRetransmittedTcp4.OldName = ""
        Me.dfNetworkMaxRetransmittedTcp4.PrimaryKey = False
        Me.dfNetworkMaxRetransmittedTcp4.PrimaryKeyIndex = 0
        Me.dfNetworkMaxRetransmittedTcp4.ReadOnly = True
        Me.dfNetworkMaxRetransmittedTcp4.ReadOnlyField = True
        Me.dfNetworkMaxRetransmittedTcp4.ReducedEditable = False
        Me.dfNetworkMaxRetransmittedTcp4.ShowHelp = False
        Me.dfNetworkMaxRetransmittedTcp4.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkMaxRetransmittedTcp4.SubMask = ""
        Me.dfNetworkMaxRetransmittedTcp4.TabIndex = 11
        Me.dfNetworkMaxRetransmittedTcp4.TabStop = False
        Me.dfNetworkMaxRetransmittedTcp4.TextOnlyEditable = False
        Me.dfNetworkMaxRetransmittedTcp4.ToolTipText = ""
        Me.dfNetworkMaxRetransmittedTcp4.Valence = 0
        Me.dfNetworkMaxRetransmittedTcp4.Value = ""
        '
        'lbNetworkMaxRetransmittedTcp4
        '
        Me.lbNetworkMaxRetransmittedTcp4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkMaxRetransmittedTcp4.Editable = False
        Me.lbNetworkMaxRetransmittedTcp4.FitToGrid = False
        Me.lbNetworkMaxRetransmittedTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkMaxRetransmittedTcp4.FixLanguage = False
        Me.lbNetworkMaxRetransmittedTcp4.Glass = False
        Me.lbNetworkMaxRetransmittedTcp4.Heading = False
        Me.lbNetworkMaxRetransmittedTcp4.HelpKeyword = Nothing
        Me.lbNetworkMaxRetransmittedTcp4.HelpNamespace = Nothing
        Me.lbNetworkMaxRetransmittedTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkMaxRetransmittedTcp4.HelpString = Nothing
        Me.lbNetworkMaxRetransmittedTcp4.Location = New System.Drawing.Point(227, 71)
        Me.lbNetworkMaxRetransmittedTcp4.Mark = False
        Me.lbNetworkMaxRetransmittedTcp4.Name = "lbNetworkMaxRetransmittedTcp4"
        Me.lbNetworkMaxRetransmittedTcp4.ReducedEditable = False
        Me.lbNetworkMaxRetransmittedTcp4.ShowHelp = False
        Me.lbNetworkMaxRetransmittedTcp4.Size = New System.Drawing.Size(88, 16)
        Me.lbNetworkMaxRetransmittedTcp4.TabIndex = 10
        Me.lbNetworkMaxRetransmittedTcp4.Text = "max. Pakete/s"
        Me.lbNetworkMaxRetransmittedTcp4.TextOnlyEditable = False
        '
        'dfNetworkRetransmittedTcp4
        '
        Me.dfNetworkRetransmittedTcp4.AutoTime = False
        Me.dfNetworkRetransmittedTcp4.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkRetransmittedTcp4.Code = Nothing
        Me.dfNetworkRetransmittedTcp4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkRetransmittedTcp4.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkRetransmittedTcp4.Editable = False
        Me.dfNetworkRetransmittedTcp4.ErrorProvider = True
        Me.dfNetworkRetransmittedTcp4.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkRetransmittedTcp4.FitToGrid = False
        Me.dfNetworkRetransmittedTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkRetransmittedTcp4.FixLanguage = False
        Me.dfNetworkRetransmittedTcp4.Format = ""
        Me.dfNetworkRetransmittedTcp4.HelpKeyword = Nothing
        Me.dfNetworkRetransmittedTcp4.HelpNamespace = Nothing
        Me.dfNetworkRetransmittedTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkRetransmittedTcp4.HelpString = Nothing
        Me.dfNetworkRetransmittedTcp4.Location = New System.Drawing.Point(133, 69)
        Me.dfNetworkRetransmittedTcp4.Mark = False
        Me.dfNetworkRetransmittedTcp4.Mask = ""
        Me.dfNetworkRetransmittedTcp4.MaxValue = 0.0R
        Me.dfNetworkRetransmittedTcp4.MinValue = 0.0R
        Me.dfNetworkRetransmittedTcp4.Name = "dfNetworkRetransmittedTcp4"
        Me.dfNetworkRetransmittedTcp4.OldName = ""
        Me.dfNetworkRetransmittedTcp4.PrimaryKey = False
        Me.dfNetworkRetransmittedTcp4.PrimaryKeyIndex = 0
        Me.dfNetworkRetransmittedTcp4.ReadOnly = True
        Me.dfNetworkRetransmittedTcp4.ReadOnlyField = True
        Me.dfNetworkRetransmittedTcp4.ReducedEditable = False
        Me.dfNetworkRetransmittedTcp4.ShowHelp = False
        Me.dfNetworkRetransmittedTcp4.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkRetransmittedTcp4.SubMask = ""
        Me.dfNetworkRetransmittedTcp4.TabIndex = 9
        Me.dfNetworkRetransmittedTcp4.TabStop = False
        Me.dfNetworkRetransmittedTcp4.TextOnlyEditable = False
        Me.dfNetworkRetransmittedTcp4.ToolTipText = ""
        Me.dfNetworkRetransmittedTcp4.Valence = 0
        Me.dfNetworkRetransmittedTcp4.Value = ""
        '
        'lbNetworkRetransmittedTcp4
        '
        Me.lbNetworkRetransmittedTcp4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkRetransmittedTcp4.Editable = False
        Me.lbNetworkRetransmittedTcp4.FitToGrid = False
        Me.lbNetworkRetransmittedTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkRetransmittedTcp4.FixLanguage = False
        Me.lbNetworkRetransmittedTcp4.Glass = False
        Me.lbNetworkRetransmittedTcp4.Heading = False
        Me.lbNetworkRetransmittedTcp4.HelpKeyword = Nothing
        Me.lbNetworkRetransmittedTcp4.HelpNamespace = Nothing
        Me.lbNetworkRetransmittedTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkRetransmittedTcp4.HelpString = Nothing
        Me.lbNetworkRetransmittedTcp4.Location = New System.Drawing.Point(6, 71)
        Me.lbNetworkRetransmittedTcp4.Mark = False
        Me.lbNetworkRetransmittedTcp4.Name = "lbNetworkRetransmittedTcp4"
        Me.lbNetworkRetransmittedTcp4.ReducedEditable = False
        Me.lbNetworkRetransmittedTcp4.ShowHelp = False
        Me.lbNetworkRetransmittedTcp4.Size = New System.Drawing.Size(121, 16)
        Me.lbNetworkRetransmittedTcp4.TabIndex = 8
        Me.lbNetworkRetransmittedTcp4.Text = "Erneut übertragene/s"
        Me.lbNetworkRetransmittedTcp4.TextOnlyEditable = False
        '
        'dfNetworkMaxReceived
        '
        Me.dfNetworkMaxReceived.AutoTime = False
        Me.dfNetworkMaxReceived.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkMaxReceived.Code = Nothing
        Me.dfNetworkMaxReceived.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkMaxReceived.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkMaxReceived.Editable = False
        Me.dfNetworkMaxReceived.ErrorProvider = True
        Me.dfNetworkMaxReceived.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkMaxReceived.FitToGrid = False
        Me.dfNetworkMaxReceived.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkMaxReceived.FixLanguage = False
        Me.dfNetworkMaxReceived.Format = ""
        Me.dfNetworkMaxReceived.HelpKeyword = Nothing
        Me.dfNetworkMaxReceived.HelpNamespace = Nothing
        Me.dfNetworkMaxReceived.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkMaxReceived.HelpString = Nothing
        Me.dfNetworkMaxReceived.Location = New System.Drawing.Point(339, 17)
        Me.dfNetworkMaxReceived.Mark = False
        Me.dfNetworkMaxReceived.Mask = ""
        Me.dfNetworkMaxReceived.MaxValue = 0.0R
        Me.dfNetworkMaxReceived.MinValue = 0.0R
        Me.dfNetworkMaxReceived.Name = "dfNetworkMaxReceived"
        Me.dfNetworkMaxReceived.OldName = ""
        Me.dfNetworkMaxReceived.PrimaryKey = False
        Me.dfNetworkMaxReceived.PrimaryKeyIndex = 0
        Me.dfNetworkMaxReceived.ReadOnly = True
        Me.dfNetworkMaxReceived.ReadOnlyField = True
        Me.dfNetworkMaxReceived.ReducedEditable = False
        Me.dfNetworkMaxReceived.ShowHelp = False
        Me.dfNetworkMaxReceived.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkMaxReceived.SubMask = ""
        Me.dfNetworkMaxReceived.TabIndex = 3
        Me.dfNetworkMaxReceived.TabStop = False
        Me.dfNetworkMaxReceived.TextOnlyEditable = False
        Me.dfNetworkMaxReceived.ToolTipText = ""
        Me.dfNetworkMaxReceived.Valence = 0
        Me.dfNetworkMaxReceived.Value = ""
        '
        'dfNetworkMaxSent
        '
        Me.dfNetworkMaxSent.AutoTime = False
        Me.dfNetworkMaxSent.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkMaxSent.Code = Nothing
        Me.dfNetworkMaxSent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkMaxSent.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkMaxSent.Editable = False
        Me.dfNetworkMaxSent.ErrorProvider = True
        Me.dfNetworkMaxSent.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkMaxSent.FitToGrid = False
        Me.dfNetworkMaxSent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkMaxSent.FixLanguage = False
        Me.dfNetworkMaxSent.Format = ""
        Me.dfNetworkMaxSent.HelpKeyword = Nothing
        Me.dfNetworkMaxSent.HelpNamespace = Nothing
        Me.dfNetworkMaxSent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkMaxSent.HelpString = Nothing
        Me.dfNetworkMaxSent.Location = New System.Drawing.Point(339, 43)
        Me.dfNetworkMaxSent.Mark = False
        Me.dfNetworkMaxSent.Mask = ""
        Me.dfNetworkMaxSent.MaxValue = 0.0R
        Me.dfNetworkMaxSent.MinValue = 0.0R
        Me.dfNetworkMaxSent.Name = "dfNetworkMaxSent"
        Me.dfNetworkMaxSent.OldName = ""
        Me.dfNetworkMaxSent.PrimaryKey = False
        Me.dfNetworkMaxSent.PrimaryKeyIndex = 0
        Me.dfNetworkMaxSent.ReadOnly = True
        Me.dfNetworkMaxSent.ReadOnlyField = True
        Me.dfNetworkMaxSent.ReducedEditable = False
        Me.dfNetworkMaxSent.ShowHelp = False
        Me.dfNetworkMaxSent.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkMaxSent.SubMask = ""
        Me.dfNetworkMaxSent.TabIndex = 7
        Me.dfNetworkMaxSent.TabStop = False
        Me.dfNetworkMaxSent.TextOnlyEditable = False
        Me.dfNetworkMaxSent.ToolTipText = ""
        Me.dfNetworkMaxSent.Valence = 0
        Me.dfNetworkMaxSent.Value = ""
        '
        'lbNetworkMaxReceivedTcp4
        '
        Me.lbNetworkMaxReceivedTcp4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkMaxReceivedTcp4.Editable = False
        Me.lbNetworkMaxReceivedTcp4.FitToGrid = False
        Me.lbNetworkMaxReceivedTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkMaxReceivedTcp4.FixLanguage = False
        Me.lbNetworkMaxReceivedTcp4.Glass = False
        Me.lbNetworkMaxReceivedTcp4.Heading = False
        Me.lbNetworkMaxReceivedTcp4.HelpKeyword = Nothing
        Me.lbNetworkMaxReceivedTcp4.HelpNamespace = Nothing
        Me.lbNetworkMaxReceivedTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkMaxReceivedTcp4.HelpString = Nothing
        Me.lbNetworkMaxReceivedTcp4.Location = New System.Drawing.Point(227, 19)
        Me.lbNetworkMaxReceivedTcp4.Mark = False
        Me.lbNetworkMaxReceivedTcp4.Name = "lbNetworkMaxReceivedTcp4"
        Me.lbNetworkMaxReceivedTcp4.ReducedEditable = False
        Me.lbNetworkMaxReceivedTcp4.ShowHelp = False
        Me.lbNetworkMaxReceivedTcp4.Size = New System.Drawing.Size(88, 16)
        Me.lbNetworkMaxReceivedTcp4.TabIndex = 2
        Me.lbNetworkMaxReceivedTcp4.Text = "max. Pakete/s"
        Me.lbNetworkMaxReceivedTcp4.TextOnlyEditable = False
        '
        'lbNetworkMaxSentTcp4
        '
        Me.lbNetworkMaxSentTcp4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkMaxSentTcp4.Editable = False
        Me.lbNetworkMaxSentTcp4.FitToGrid = False
        Me.lbNetworkMaxSentTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkMaxSentTcp4.FixLanguage = False
        Me.lbNetworkMaxSentTcp4.Glass = False
        Me.lbNetworkMaxSentTcp4.Heading = False
        Me.lbNetworkMaxSentTcp4.HelpKeyword = Nothing
        Me.lbNetworkMaxSentTcp4.HelpNamespace = Nothing
        Me.lbNetworkMaxSentTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkMaxSentTcp4.HelpString = Nothing
        Me.lbNetworkMaxSentTcp4.Location = New System.Drawing.Point(227, 45)
        Me.lbNetworkMaxSentTcp4.Mark = False
        Me.lbNetworkMaxSentTcp4.Name = "lbNetworkMaxSentTcp4"
        Me.lbNetworkMaxSentTcp4.ReducedEditable = False
        Me.lbNetworkMaxSentTcp4.ShowHelp = False
        Me.lbNetworkMaxSentTcp4.Size = New System.Drawing.Size(88, 16)
        Me.lbNetworkMaxSentTcp4.TabIndex = 6
        Me.lbNetworkMaxSentTcp4.Text = "max. Pakete/s"
        Me.lbNetworkMaxSentTcp4.TextOnlyEditable = False
        '
        'frInternet
        '
        Me.frInternet.Controls.Add(Me.lbIp6)
        Me.frInternet.Controls.Add(Me.dfIp6)
        Me.frInternet.Controls.Add(Me.dfIp4)
        Me.frInternet.Controls.Add(Me.lbIP)
        Me.frInternet.Controls.Add(Me.cbInternet)
        Me.frInternet.Controls.Add(Me.dfInternetConnectionType)
    End Sub

End Class
