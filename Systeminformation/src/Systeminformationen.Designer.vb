Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'dfVideoArchitecture1
        '
        Me.dfVideoArchitecture1.TabIndex = 9
        Me.dfVideoArchitecture1.TabStop = False
        Me.dfVideoArchitecture1.TextOnlyEditable = False
        Me.dfVideoArchitecture1.ToolTipText = ""
        Me.dfVideoArchitecture1.Valence = 0
        Me.dfVideoArchitecture1.Value = ""
        '
        'lbVideoArchitecture1
        '
        Me.lbVideoArchitecture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbVideoArchitecture1.Editable = False
        Me.lbVideoArchitecture1.FitToGrid = False
        Me.lbVideoArchitecture1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVideoArchitecture1.FixLanguage = False
        Me.lbVideoArchitecture1.Glass = False
        Me.lbVideoArchitecture1.Heading = False
        Me.lbVideoArchitecture1.HelpKeyword = Nothing
        Me.lbVideoArchitecture1.HelpNamespace = Nothing
        Me.lbVideoArchitecture1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVideoArchitecture1.HelpString = Nothing
        Me.lbVideoArchitecture1.Location = New System.Drawing.Point(6, 132)
        Me.lbVideoArchitecture1.Mark = False
        Me.lbVideoArchitecture1.Name = "lbVideoArchitecture1"
        Me.lbVideoArchitecture1.ReducedEditable = False
        Me.lbVideoArchitecture1.ShowHelp = False
        Me.lbVideoArchitecture1.Size = New System.Drawing.Size(121, 16)
        Me.lbVideoArchitecture1.TabIndex = 8
        Me.lbVideoArchitecture1.Text = "Video-Mode"
        Me.lbVideoArchitecture1.TextOnlyEditable = False
        '
        'dfVideoModeDescription1
        '
        Me.dfVideoModeDescription1.AutoTime = False
        Me.dfVideoModeDescription1.BackColor = System.Drawing.SystemColors.Control
        Me.dfVideoModeDescription1.Code = Nothing
        Me.dfVideoModeDescription1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVideoModeDescription1.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfVideoModeDescription1.Editable = False
        Me.dfVideoModeDescription1.ErrorProvider = True
        Me.dfVideoModeDescription1.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfVideoModeDescription1.FitToGrid = False
        Me.dfVideoModeDescription1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVideoModeDescription1.FixLanguage = False
        Me.dfVideoModeDescription1.Format = ""
        Me.dfVideoModeDescription1.HelpKeyword = Nothing
        Me.dfVideoModeDescription1.HelpNamespace = Nothing
        Me.dfVideoModeDescription1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVideoModeDescription1.HelpString = Nothing
        Me.dfVideoModeDescription1.Location = New System.Drawing.Point(133, 154)
        Me.dfVideoModeDescription1.Mark = False
        Me.dfVideoModeDescription1.Mask = ""
        Me.dfVideoModeDescription1.MaxValue = 0.0R
        Me.dfVideoModeDescription1.MinValue = 0.0R
        Me.dfVideoModeDescription1.Name = "dfVideoModeDescription1"
        Me.dfVideoModeDescription1.OldName = ""
        Me.dfVideoModeDescription1.PrimaryKey = False
        Me.dfVideoModeDescription1.PrimaryKeyIndex = 0
        Me.dfVideoModeDescription1.ReadOnly = True
        Me.dfVideoModeDescription1.ReadOnlyField = True
        Me.dfVideoModeDescription1.ReducedEditable = False
        Me.dfVideoModeDescription1.ShowHelp = False
        Me.dfVideoModeDescription1.Size = New System.Drawing.Size(277, 20)
        Me.dfVideoModeDescription1.SubMask = ""
        Me.dfVideoModeDescription1.TabIndex = 11
        Me.dfVideoModeDescription1.TabStop = False
        Me.dfVideoModeDescription1.TextOnlyEditable = False
        Me.dfVideoModeDescription1.ToolTipText = ""
        Me.dfVideoModeDescription1.Valence = 0
        Me.dfVideoModeDescription1.Value = ""
        '
        'lbVideoModeDescription1
        '
        Me.lbVideoModeDescription1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbVideoModeDescription1.Editable = False
        Me.lbVideoModeDescription1.FitToGrid = False
        Me.lbVideoModeDescription1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVideoModeDescription1.FixLanguage = False
        Me.lbVideoModeDescription1.Glass = False
        Me.lbVideoModeDescription1.Heading = False
        Me.lbVideoModeDescription1.HelpKeyword = Nothing
        Me.lbVideoModeDescription1.HelpNamespace = Nothing
        Me.lbVideoModeDescription1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVideoModeDescription1.HelpString = Nothing
        Me.lbVideoModeDescription1.Location = New System.Drawing.Point(6, 157)
        Me.lbVideoModeDescription1.Mark = False
        Me.lbVideoModeDescription1.Name = "lbVideoModeDescription1"
        Me.lbVideoModeDescription1.ReducedEditable = False
        Me.lbVideoModeDescription1.ShowHelp = False
        Me.lbVideoModeDescription1.Size = New System.Drawing.Size(121, 16)
        Me.lbVideoModeDescription1.TabIndex = 10
        Me.lbVideoModeDescription1.Text = "Aktuelle Auflösung"
        Me.lbVideoModeDescription1.TextOnlyEditable = False
        '
        'dfVideoMemoryType1
        '
        Me.dfVideoMemoryType1.AutoTime = False
        Me.dfVideoMemoryType1.BackColor = System.Drawing.SystemColors.Control
        Me.dfVideoMemoryType1.Code = Nothing
        Me.dfVideoMemoryType1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVideoMemoryType1.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfVideoMemoryType1.Editable = False
        Me.dfVideoMemoryType1.ErrorProvider = True
        Me.dfVideoMemoryType1.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfVideoMemoryType1.FitToGrid = False
        Me.dfVideoMemoryType1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVideoMemoryType1.FixLanguage = False
        Me.dfVideoMemoryType1.Format = ""
        Me.dfVideoMemoryType1.HelpKeyword = Nothing
        Me.dfVideoMemoryType1.HelpNamespace = Nothing
        Me.dfVideoMemoryType1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVideoMemoryType1.HelpString = Nothing
        Me.dfVideoMemoryType1.Location = New System.Drawing.Point(557, 102)
        Me.dfVideoMemoryType1.Mark = False
        Me.dfVideoMemoryType1.Mask = ""
        Me.dfVideoMemoryType1.MaxValue = 0.0R
        Me.dfVideoMemoryType1.MinValue = 0.0R
        Me.dfVideoMemoryType1.Name = "dfVideoMemoryType1"
        Me.dfVideoMemoryType1.OldName = ""
        Me.dfVideoMemoryType1.PrimaryKey = False
        Me.dfVideoMemoryType1.PrimaryKeyIndex = 0
        Me.dfVideoMemoryType1.ReadOnly = True
        Me.dfVideoMemoryType1.ReadOnlyField = True
        Me.dfVideoMemoryType1.ReducedEditable = False
        Me.dfVideoMemoryType1.ShowHelp = False
        Me.dfVideoMemoryType1.Size = New System.Drawing.Size(277, 20)
        Me.dfVideoMemoryType1.SubMask = ""
        Me.dfVideoMemoryType1.TabIndex = 21
        Me.dfVideoMemoryType1.TabStop = False
        Me.dfVideoMemoryType1.TextOnlyEditable = False
        Me.dfVideoMemoryType1.ToolTipText = ""
        Me.dfVideoMemoryType1.Valence = 0
        Me.dfVideoMemoryType1.Value = ""
        '
        'lbVideoMemoryType1
        '
        Me.lbVideoMemoryType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbVideoMemoryType1.Editable = False
        Me.lbVideoMemoryType1.FitToGrid = False
        Me.lbVideoMemoryType1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVideoMemoryType1.FixLanguage = False
        Me.lbVideoMemoryType1.Glass = False
        Me.lbVideoMemoryType1.Heading = False
        Me.lbVideoMemoryType1.HelpKeyword = Nothing
        Me.lbVideoMemoryType1.HelpNamespace = Nothing
        Me.lbVideoMemoryType1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVideoMemoryType1.HelpString = Nothing
        Me.lbVideoMemoryType1.Location = New System.Drawing.Point(428, 105)
        Me.lbVideoMemoryType1.Mark = False
        Me.lbVideoMemoryType1.Name = "lbVideoMemoryType1"
        Me.lbVideoMemoryType1.ReducedEditable = False
        Me.lbVideoMemoryType1.ShowHelp = False
        Me.lbVideoMemoryType1.Size = New System.Drawing.Size(123, 16)
        Me.lbVideoMemoryType1.TabIndex = 20
        Me.lbVideoMemoryType1.Text = "RAM-Type"
        Me.lbVideoMemoryType1.TextOnlyEditable = False
        '
        'dfAdapterRAM1
        '
        Me.dfAdapterRAM1.AutoTime = False
        Me.dfAdapterRAM1.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdapterRAM1.Code = Nothing
        Me.dfAdapterRAM1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdapterRAM1.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfAdapterRAM1.Editable = False
        Me.dfAdapterRAM1.ErrorProvider = True
        Me.dfAdapterRAM1.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfAdapterRAM1.FitToGrid = False
        Me.dfAdapterRAM1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdapterRAM1.FixLanguage = False
        Me.dfAdapterRAM1.Format = ""
        Me.dfAdapterRAM1.HelpKeyword = Nothing
        Me.dfAdapterRAM1.HelpNamespace = Nothing
        Me.dfAdapterRAM1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdapterRAM1.HelpString = Nothing
        Me.dfAdapterRAM1.Location = New System.Drawing.Point(133, 103)
        Me.dfAdapterRAM1.Mark = False
        Me.dfAdapterRAM1.Mask = ""
        Me.dfAdapterRAM1.MaxValue = 0.0R
        Me.dfAdapterRAM1.MinValue = 0.0R
        Me.dfAdapterRAM1.Name = "dfAdapterRAM1"
        Me.dfAdapterRAM1.OldName = ""
        Me.dfAdapterRAM1.PrimaryKey = False
        Me.dfAdapterRAM1.PrimaryKeyIndex = 0
        Me.dfAdapterRAM1.ReadOnly = True
        Me.dfAdapterRAM1.ReadOnlyField = True
        Me.dfAdapterRAM1.ReducedEditable = False
        Me.dfAdapterRAM1.ShowHelp = False
        Me.dfAdapterRAM1.Size = New System.Drawing.Size(277, 20)
        Me.dfAdapterRAM1.SubMask = ""
        Me.dfAdapterRAM1.TabIndex = 7
        Me.dfAdapterRAM1.TabStop = False
        Me.dfAdapterRAM1.TextOnlyEditable = False
        Me.dfAdapterRAM1.ToolTipText = ""
        Me.dfAdapterRAM1.Valence = 0
        Me.dfAdapterRAM1.Value = ""
        '
        'lbAdapterRAM1
        '
        Me.lbAdapterRAM1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbAdapterRAM1.Editable = False
        Me.lbAdapterRAM1.FitToGrid = False
        Me.lbAdapterRAM1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAdapterRAM1.FixLanguage = False
        Me.lbAdapterRAM1.Glass = False
        Me.lbAdapterRAM1.Heading = False
        Me.lbAdapterRAM1.HelpKeyword = Nothing
        Me.lbAdapterRAM1.HelpNamespace = Nothing
        Me.lbAdapterRAM1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAdapterRAM1.HelpString = Nothing
        Me.lbAdapterRAM1.Location = New System.Drawing.Point(6, 106)
        Me.lbAdapterRAM1.Mark = False
        Me.lbAdapterRAM1.Name = "lbAdapterRAM1"
        Me.lbAdapterRAM1.ReducedEditable = False
        Me.lbAdapterRAM1.ShowHelp = False
        Me.lbAdapterRAM1.Size = New System.Drawing.Size(121, 16)
        Me.lbAdapterRAM1.TabIndex = 6
        Me.lbAdapterRAM1.Text = "Video-Speicher"
        Me.lbAdapterRAM1.TextOnlyEditable = False
        '
        'dfDriverDate1
        '
        Me.dfDriverDate1.AutoTime = False
        Me.dfDriverDate1.BackColor = System.Drawing.SystemColors.Control
        Me.dfDriverDate1.Code = Nothing
        Me.dfDriverDate1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDriverDate1.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDriverDate1.Editable = False
        Me.dfDriverDate1.ErrorProvider = True
        Me.dfDriverDate1.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDriverDate1.FitToGrid = False
        Me.dfDriverDate1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDriverDate1.FixLanguage = False
        Me.dfDriverDate1.Format = ""
        Me.dfDriverDate1.HelpKeyword = Nothing
        Me.dfDriverDate1.HelpNamespace = Nothing
        Me.dfDriverDate1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDriverDate1.HelpString = Nothing
        Me.dfDriverDate1.Location = New System.Drawing.Point(557, 50)
        Me.dfDriverDate1.Mark = False
        Me.dfDriverDate1.Mask = ""
        Me.dfDriverDate1.MaxValue = 0.0R
        Me.dfDriverDate1.MinValue = 0.0R
        Me.dfDriverDate1.Name = "dfDriverDate1"
        Me.dfDriverDate1.OldName = ""
        Me.dfDriverDate1.PrimaryKey = False
        Me.dfDriverDate1.PrimaryKeyIndex = 0
        Me.dfDriverDate1.ReadOnly = True
        Me.dfDriverDate1.ReadOnlyField = True
        Me.dfDriverDate1.ReducedEditable = False
        Me.dfDriverDate1.ShowHelp = False
        Me.dfDriverDate1.Size = New System.Drawing.Size(277, 20)
        Me.dfDriverDate1.SubMask = ""
        Me.dfDriverDate1.TabIndex = 17
        Me.dfDriverDate1.TabStop = False
        Me.dfDriverDate1.TextOnlyEditable = False
        Me.dfDriverDate1.ToolTipText = ""
        Me.dfDriverDate1.Valence = 0
        Me.dfDriverDate1.Value = ""
        '
        'lbDriverDate1
        '
        Me.lbDriverDate1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDriverDate1.Editable = False
        Me.lbDriverDate1.FitToGrid = False
        Me.lbDriverDate1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDriverDate1.FixLanguage = False
        Me.lbDriverDate1.Glass = False
        Me.lbDriverDate1.Heading = False
        Me.lbDriverDate1.HelpKeyword = Nothing
        Me.lbDriverDate1.HelpNamespace = Nothing
        Me.lbDriverDate1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDriverDate1.HelpString = Nothing
        Me.lbDriverDate1.Location = New System.Drawing.Point(428, 53)
        Me.lbDriverDate1.Mark = False
        Me.lbDriverDate1.Name = "lbDriverDate1"
        Me.lbDriverDate1.ReducedEditable = False
        Me.lbDriverDate1.ShowHelp = False
        Me.lbDriverDate1.Size = New System.Drawing.Size(123, 16)
        Me.lbDriverDate1.TabIndex = 16
        Me.lbDriverDate1.Text = "Treiber-Datum"
        Me.lbDriverDate1.TextOnlyEditable = False
        '
        'dfDriverVersion1
        '
        Me.dfDriverVersion1.AutoTime = False
        Me.dfDriverVersion1.BackColor = System.Drawing.SystemColors.Control
        Me.dfDriverVersion1.Code = Nothing
        Me.dfDriverVersion1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDriverVersion1.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfDriverVersion1.Editable = False
        Me.dfDriverVersion1.ErrorProvider = True
        Me.dfDriverVersion1.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfDriverVersion1.FitToGrid = False
        Me.dfDriverVersion1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDriverVersion1.FixLanguage = False
        Me.dfDriverVersion1.Format = ""
        Me.dfDriverVersion1.HelpKeyword = Nothing
        Me.dfDriverVersion1.HelpNamespace = Nothing
        Me.dfDriverVersion1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDriverVersion1.HelpString = Nothing
        Me.dfDriverVersion1.Location = New System.Drawing.Point(133, 51)
        Me.dfDriverVersion1.Mark = False
        Me.dfDriverVersion1.Mask = ""
        Me.dfDriverVersion1.MaxValue = 0.0R
        Me.dfDriverVersion1.MinValue = 0.0R
        Me.dfDriverVersion1.Name = "dfDriverVersion1"
        Me.dfDriverVersion1.OldName = ""
        Me.dfDriverVersion1.PrimaryKey = False
        Me.dfDriverVersion1.PrimaryKeyIndex = 0
        Me.dfDriverVersion1.ReadOnly = True
        Me.dfDriverVersion1.ReadOnlyField = True
        Me.dfDriverVersion1.ReducedEditable = False
        Me.dfDriverVersion1.ShowHelp = False
        Me.dfDriverVersion1.Size = New System.Drawing.Size(277, 20)
        Me.dfDriverVersion1.SubMask = ""
        Me.dfDriverVersion1.TabIndex = 3
        Me.dfDriverVersion1.TabStop = False
        Me.dfDriverVersion1.TextOnlyEditable = False
        Me.dfDriverVersion1.ToolTipText = ""
        Me.dfDriverVersion1.Valence = 0
        Me.dfDriverVersion1.Value = ""
        '
        'lbDriverVersion1
        '
        Me.lbDriverVersion1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDriverVersion1.Editable = False
        Me.lbDriverVersion1.FitToGrid = False
        Me.lbDriverVersion1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDriverVersion1.FixLanguage = False
        Me.lbDriverVersion1.Glass = False
        Me.lbDriverVersion1.Heading = False
        Me.lbDriverVersion1.HelpKeyword = Nothing
        Me.lbDriverVersion1.HelpNamespace = Nothing
        Me.lbDriverVersion1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDriverVersion1.HelpString = Nothing
        Me.lbDriverVersion1.Location = New System.Drawing.Point(6, 54)
        Me.lbDriverVersion1.Mark = False
        Me.lbDriverVersion1.Name = "lbDriverVersion1"
        Me.lbDriverVersion1.ReducedEditable = False
        Me.lbDriverVersion1.ShowHelp = False
        Me.lbDriverVersion1.Size = New System.Drawing.Size(121, 16)
        Me.lbDriverVersion1.TabIndex = 2
        Me.lbDriverVersion1.Text = "Treiber-Version"
        Me.lbDriverVersion1.TextOnlyEditable = False
        '
        'dfAdapterCompatibility1
        '
        Me.dfAdapterCompatibility1.AutoTime = False
        Me.dfAdapterCompatibility1.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdapterCompatibility1.Code = Nothing
        Me.dfAdapterCompatibility1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdapterCompatibility1.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfAdapterCompatibility1.Editable = False
        Me.dfAdapterCompatibility1.ErrorProvider = True
        Me.dfAdapterCompatibility1.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfAdapterCompatibility1.FitToGrid = False
        Me.dfAdapterCompatibility1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdapterCompatibility1.FixLanguage = False
        Me.dfAdapterCompatibility1.Format = ""
        Me.dfAdapterCompatibility1.HelpKeyword = Nothing
        Me.dfAdapterCompatibility1.HelpNamespace = Nothing
        Me.dfAdapterCompatibility1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdapterCompatibility1.HelpString = Nothing
        Me.dfAdapterCompatibility1.Location = New System.Drawing.Point(557, 24)
        Me.dfAdapterCompatibility1.Mark = False
        Me.dfAdapterCompatibility1.Mask = ""
        Me.dfAdapterCompatibility1.MaxValue = 0.0R
        Me.dfAdapterCompatibility1.MinValue = 0.0R
        Me.dfAdapterCompatibility1.Name = "dfAdapterCompatibility1"
        Me.dfAdapterCompatibility1.OldName = ""
        Me.dfAdapterCompatibility1.PrimaryKey = False
        Me.dfAdapterCompatibility1.PrimaryKeyIndex = 0
        Me.dfAdapterCompatibility1.ReadOnly = True
        Me.dfAdapterCompatibility1.ReadOnlyField = True
        Me.dfAdapterCompatibility1.ReducedEditable = False
        Me.dfAdapterCompatibility1.ShowHelp = False
        Me.dfAdapterCompatibility1.Size = New System.Drawing.Size(277, 20)
        Me.dfAdapterCompatibility1.SubMask = ""
        Me.dfAdapterCompatibility1.TabIndex = 15
        Me.dfAdapterCompatibility1.TabStop = False
        Me.dfAdapterCompatibility1.TextOnlyEditable = False
        Me.dfAdapterCompatibility1.ToolTipText = ""
        Me.dfAdapterCompatibility1.Valence = 0
        Me.dfAdapterCompatibility1.Value = ""
        '
        'lbAdapterCompatibility1
        '
        Me.lbAdapterCompatibility1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbAdapterCompatibility1.Editable = False
        Me.lbAdapterCompatibility1.FitToGrid = False
        Me.lbAdapterCompatibility1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAdapterCompatibility1.FixLanguage = False
        Me.lbAdapterCompatibility1.Glass = False
        Me.lbAdapterCompatibility1.Heading = False
        Me.lbAdapterCompatibility1.HelpKeyword = Nothing
        Me.lbAdapterCompatibility1.HelpNamespace = Nothing
        Me.lbAdapterCompatibility1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAdapterCompatibility1.HelpString = Nothing
        Me.lbAdapterCompatibility1.Location = New System.Drawing.Point(428, 27)
        Me.lbAdapterCompatibility1.Mark = False
        Me.lbAdapterCompatibility1.Name = "lbAdapterCompatibility1"
        Me.lbAdapterCompatibility1.ReducedEditable = False
        Me.lbAdapterCompatibility1.ShowHelp = False
        Me.lbAdapterCompatibility1.Size = New System.Drawing.Size(123, 16)
        Me.lbAdapterCompatibility1.TabIndex = 14
        Me.lbAdapterCompatibility1.Text = "Kompatibilität"
        Me.lbAdapterCompatibility1.TextOnlyEditable = False
        '
        'lbName1
        '
        Me.lbName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbName1.Editable = False
        Me.lbName1.FitToGrid = False
        Me.lbName1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbName1.FixLanguage = False
        Me.lbName1.Glass = False
        Me.lbName1.Heading = False
        Me.lbName1.HelpKeyword = Nothing
        Me.lbName1.HelpNamespace = Nothing
        Me.lbName1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbName1.HelpString = Nothing
        Me.lbName1.Location = New System.Drawing.Point(6, 28)
        Me.lbName1.Mark = False
        Me.lbName1.Name = "lbName1"
        Me.lbName1.ReducedEditable = False
        Me.lbName1.ShowHelp = False
        Me.lbName1.Size = New System.Drawing.Size(121, 16)
        Me.lbName1.TabIndex = 0
        Me.lbName1.Text = "Grafikkarte"
        Me.lbName1.TextOnlyEditable = False
        '
        'tpInternet
        '
        Me.tpInternet.Controls.Add(Me.frNetworkInterface)
        Me.tpInternet.Controls.Add(Me.frNetworkTcp6)
        Me.tpInternet.Controls.Add(Me.frNetworkTcp4)
        Me.tpInternet.Controls.Add(Me.frInternet)
        Me.tpInternet.Controls.Add(Me.frNetwork)
        Me.tpInternet.Location = New System.Drawing.Point(4, 22)
        Me.tpInternet.Name = "tpInternet"
        Me.tpInternet.Size = New System.Drawing.Size(849, 447)
        Me.tpInternet.TabIndex = 2
        Me.tpInternet.Text = "Netzwerk, Internetverbindung"
        Me.tpInternet.UseVisualStyleBackColor = True
        '
        'frNetworkInterface
        '
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterMaxReceived2)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterReceived2)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterMaxSent2)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterMaxReceived2)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterSent2)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterMaxSent2)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterReceived2)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterSent2)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterSentErrors)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterReceivedErrors)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterReceivedErrors)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterSentErrors)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterCurrentBandwidthPercent)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterCurrentBandwidthPercent)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterCurrentBandwidth)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterCurrentBandwidth)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterReceived)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterSent)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterReceived)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterSent)
        Me.frNetworkInterface.Controls.Add(Me.coNetworkAdapter)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapter)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterMaxReceived)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterMaxSent)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterMaxReceived)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterMaxSent)
        Me.frNetworkInterface.Cursor = System.Windows.Forms.Cursors.Default
        Me.frNetworkInterface.Editable = False
        Me.frNetworkInterface.FitToGrid = False
        Me.frNetworkInterface.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frNetworkInterface.FixLanguage = False
        Me.frNetworkInterface.Glass = False
        Me.frNetworkInterface.Location = New System.Drawing.Point(5, 147)
        Me.frNetworkInterface.Mark = False
        Me.frNetworkInterface.Name = "frNetworkInterface"
        Me.frNetworkInterface.ReducedEditable = False
        Me.frNetworkInterface.Root = False
        Me.frNetworkInterface.Size = New System.Drawing.Size(840, 129)
        Me.frNetworkInterface.TabIndex = 1
        Me.frNetworkInterface.TabStop = False
        Me.frNetworkInterface.Text = "Netzwerkschnittstelle"
        Me.frNetworkInterface.TextOnlyEditable = False
        Me.frNetworkInterface.TranslateDeleteQuestion = ""
        '
        'dfNetworkAdapterMaxReceived2
        '
        Me.dfNetworkAdapterMaxReceived2.AutoTime = False
        Me.dfNetworkAdapterMaxReceived2.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterMaxReceived2.Code = Nothing
        Me.dfNetworkAdapterMaxReceived2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterMaxReceived2.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkAdapterMaxReceived2.Editable = False
        Me.dfNetworkAdapterMaxReceived2.ErrorProvider = True
        Me.dfNetworkAdapterMaxReceived2.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterMaxReceived2.FitToGrid = False
        Me.dfNetworkAdapterMaxReceived2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterMaxReceived2.FixLanguage = False
        Me.dfNetworkAdapterMaxReceived2.Format = ""
        Me.dfNetworkAdapterMaxReceived2.HelpKeyword = Nothing
        Me.dfNetworkAdapterMaxReceived2.HelpNamespace = Nothing
        Me.dfNetworkAdapterMaxReceived2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterMaxReceived2.HelpString = Nothing
        Me.dfNetworkAdapterMaxReceived2.Location = New System.Drawing.Point(339, 47)
        Me.dfNetworkAdapterMaxReceived2.Mark = False
        Me.dfNetworkAdapterMaxReceived2.Mask = ""
        Me.dfNetworkAdapterMaxReceived2.MaxValue = 0.0R
        Me.dfNetworkAdapterMaxReceived2.MinValue = 0.0R
        Me.dfNetworkAdapterMaxReceived2.Name = "dfNetworkAdapterMaxReceived2"
        Me.dfNetworkAdapterMaxReceived2.OldName = ""
        Me.dfNetworkAdapterMaxReceived2.PrimaryKey = False
        Me.dfNetworkAdapterMaxReceived2.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterMaxReceived2.ReadOnly = True
        Me.dfNetworkAdapterMaxReceived2.ReadOnlyField = True
        Me.dfNetworkAdapterMaxReceived2.ReducedEditable = False
        Me.dfNetworkAdapterMaxReceived2.ShowHelp = False
        Me.dfNetworkAdapterMaxReceived2.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkAdapterMaxReceived2.SubMask = ""
        Me.dfNetworkAdapterMaxReceived2.TabIndex = 9
        Me.dfNetworkAdapterMaxReceived2.TabStop = False
        Me.dfNetworkAdapterMaxReceived2.TextOnlyEditable = False
        Me.dfNetworkAdapterMaxReceived2.ToolTipText = ""
        Me.dfNetworkAdapterMaxReceived2.Valence = 0
        Me.dfNetworkAdapterMaxReceived2.Value = ""
        '
        'lbNetworkAdapterReceived2
        '
        Me.lbNetworkAdapterReceived2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkAdapterReceived2.Editable = False
        Me.lbNetworkAdapterReceived2.FitToGrid = False
        Me.lbNetworkAdapterReceived2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterReceived2.FixLanguage = False
        Me.lbNetworkAdapterReceived2.Glass = False
        Me.lbNetworkAdapterReceived2.Heading = False
        Me.lbNetworkAdapterReceived2.HelpKeyword = Nothing
        Me.lbNetworkAdapterReceived2.HelpNamespace = Nothing
        Me.lbNetworkAdapterReceived2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterReceived2.HelpString = Nothing
        Me.lbNetworkAdapterReceived2.Location = New System.Drawing.Point(6, 49)
        Me.lbNetworkAdapterReceived2.Mark = False
        Me.lbNetworkAdapterReceived2.Name = "lbNetworkAdapterReceived2"
        Me.lbNetworkAdapterReceived2.ReducedEditable = False
        Me.lbNetworkAdapterReceived2.ShowHelp = False
        Me.lbNetworkAdapterReceived2.Size = New System.Drawing.Size(121, 16)
        Me.lbNetworkAdapterReceived2.TabIndex = 6
        Me.lbNetworkAdapterReceived2.Text = "Eingehende Pakete/s"
        Me.lbNetworkAdapterReceived2.TextOnlyEditable = False
        '
        'dfNetworkAdapterMaxSent2
        '
        Me.dfNetworkAdapterMaxSent2.AutoTime = False
        Me.dfNetworkAdapterMaxSent2.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterMaxSent2.Code = Nothing
        Me.dfNetworkAdapterMaxSent2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterMaxSent2.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkAdapterMaxSent2.Editable = False
        Me.dfNetworkAdapterMaxSent2.ErrorProvider = True
        Me.dfNetworkAdapterMaxSent2.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterMaxSent2.FitToGrid = False
        Me.dfNetworkAdapterMaxSent2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterMaxSent2.FixLanguage = False
        Me.dfNetworkAdapterMaxSent2.Format = ""
        Me.dfNetworkAdapterMaxSent2.HelpKeyword = Nothing
        Me.dfNetworkAdapterMaxSent2.HelpNamespace = Nothing
        Me.dfNetworkAdapterMaxSent2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterMaxSent2.HelpString = Nothing
        Me.dfNetworkAdapterMaxSent2.Location = New System.Drawing.Point(339, 73)
        Me.dfNetworkAdapterMaxSent2.Mark = False
        Me.dfNetworkAdapterMaxSent2.Mask = ""
        Me.dfNetworkAdapterMaxSent2.MaxValue = 0.0R
        Me.dfNetworkAdapterMaxSent2.MinValue = 0.0R
        Me.dfNetworkAdapterMaxSent2.Name = "dfNetworkAdapterMaxSent2"
        Me.dfNetworkAdapterMaxSent2.OldName = ""
        Me.dfNetworkAdapterMaxSent2.PrimaryKey = False
        Me.dfNetworkAdapterMaxSent2.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterMaxSent2.ReadOnly = True
        Me.dfNetworkAdapterMaxSent2.ReadOnlyField = True
        Me.dfNetworkAdapterMaxSent2.ReducedEditable = False
        Me.dfNetworkAdapterMaxSent2.ShowHelp = False
        Me.dfNetworkAdapterMaxSent2.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkAdapterMaxSent2.SubMask = ""
        Me.dfNetworkAdapterMaxSent2.TabIndex = 13
        Me.dfNetworkAdapterMaxSent2.TabStop = False
        Me.dfNetworkAdapterMaxSent2.TextOnlyEditable = False
        Me.dfNetworkAdapterMaxSent2.ToolTipText = ""
        Me.dfNetworkAdapterMaxSent2.Valence = 0
        Me.dfNetworkAdapterMaxSent2.Value = ""
        '
        'lbNetworkAdapterMaxReceived2
        '
        Me.lbNetworkAdapterMaxReceived2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkAdapterMaxReceived2.Editable = False
        Me.lbNetworkAdapterMaxReceived2.FitToGrid = False
        Me.lbNetworkAdapterMaxReceived2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterMaxReceived2.FixLanguage = False
        Me.lbNetworkAdapterMaxReceived2.Glass = False
        Me.lbNetworkAdapterMaxReceived2.Heading = False
        Me.lbNetworkAdapterMaxReceived2.HelpKeyword = Nothing
        Me.lbNetworkAdapterMaxReceived2.HelpNamespace = Nothing
        Me.lbNetworkAdapterMaxReceived2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterMaxReceived2.HelpString = Nothing
        Me.lbNetworkAdapterMaxReceived2.Location = New System.Drawing.Point(227, 49)
        Me.lbNetworkAdapterMaxReceived2.Mark = False
        Me.lbNetworkAdapterMaxReceived2.Name = "lbNetworkAdapterMaxReceived2"
        Me.lbNetworkAdapterMaxReceived2.ReducedEditable = False
        Me.lbNetworkAdapterMaxReceived2.ShowHelp = False
        Me.lbNetworkAdapterMaxReceived2.Size = New System.Drawing.Size(88, 16)
        Me.lbNetworkAdapterMaxReceived2.TabIndex = 8
        Me.lbNetworkAdapterMaxReceived2.Text = "max. Pakete/s"
        Me.lbNetworkAdapterMaxReceived2.TextOnlyEditable = False
        '
        'lbNetworkAdapterSent2
        '
        Me.lbNetworkAdapterSent2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkAdapterSent2.Editable = False
        Me.lbNetworkAdapterSent2.FitToGrid = False
        Me.lbNetworkAdapterSent2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterSent2.FixLanguage = False
        Me.lbNetworkAdapterSent2.Glass = False
        Me.lbNetworkAdapterSent2.Heading = False
        Me.lbNetworkAdapterSent2.HelpKeyword = Nothing
        Me.lbNetworkAdapterSent2.HelpNamespace = Nothing
        Me.lbNetworkAdapterSent2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterSent2.HelpString = Nothing
        Me.lbNetworkAdapterSent2.Location = New System.Drawing.Point(6, 75)
        Me.lbNetworkAdapterSent2.Mark = False
        Me.lbNetworkAdapterSent2.Name = "lbNetworkAdapterSent2"
        Me.lbNetworkAdapterSent2.ReducedEditable = False
        Me.lbNetworkAdapterSent2.ShowHelp = False
        Me.lbNetworkAdapterSent2.Size = New System.Drawing.Size(121, 16)
        Me.lbNetworkAdapterSent2.TabIndex = 10
        Me.lbNetworkAdapterSent2.Text = "Ausgehende Pakete/s"
        Me.lbNetworkAdapterSent2.TextOnlyEditable = False
        '
        'lbNetworkAdapterMaxSent2
        '
        Me.lbNetworkAdapterMaxSent2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkAdapterMaxSent2.Editable = False
        Me.lbNetworkAdapterMaxSent2.FitToGrid = False
        Me.lbNetworkAdapterMaxSent2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterMaxSent2.FixLanguage = False
        Me.lbNetworkAdapterMaxSent2.Glass = False
        Me.lbNetworkAdapterMaxSent2.Heading = False
        Me.lbNetworkAdapterMaxSent2.HelpKeyword = Nothing
        Me.lbNetworkAdapterMaxSent2.HelpNamespace = Nothing
        Me.lbNetworkAdapterMaxSent2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterMaxSent2.HelpString = Nothing
        Me.lbNetworkAdapterMaxSent2.Location = New System.Drawing.Point(227, 75)
        Me.lbNetworkAdapterMaxSent2.Mark = False
        Me.lbNetworkAdapterMaxSent2.Name = "lbNetworkAdapterMaxSent2"
        Me.lbNetworkAdapterMaxSent2.ReducedEditable = False
        Me.lbNetworkAdapterMaxSent2.ShowHelp = False
        Me.lbNetworkAdapterMaxSent2.Size = New System.Drawing.Size(88, 16)
        Me.lbNetworkAdapterMaxSent2.TabIndex = 12
        Me.lbNetworkAdapterMaxSent2.Text = "max. Pakete/s"
        Me.lbNetworkAdapterMaxSent2.TextOnlyEditable = False
        '
        'dfNetworkAdapterReceived2
        '
        Me.dfNetworkAdapterReceived2.AutoTime = False
        Me.dfNetworkAdapterReceived2.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterReceived2.Code = Nothing
        Me.dfNetworkAdapterReceived2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterReceived2.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkAdapterReceived2.Editable = False
        Me.dfNetworkAdapterReceived2.ErrorProvider = True
        Me.dfNetworkAdapterReceived2.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterReceived2.FitToGrid = False
        Me.dfNetworkAdapterReceived2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterReceived2.FixLanguage = False
        Me.dfNetworkAdapterReceived2.Format = ""
        Me.dfNetworkAdapterReceived2.HelpKeyword = Nothing
        Me.dfNetworkAdapterReceived2.HelpNamespace = Nothing
        Me.dfNetworkAdapterReceived2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterReceived2.HelpString = Nothing
        Me.dfNetworkAdapterReceived2.Location = New System.Drawing.Point(133, 47)
        Me.dfNetworkAdapterReceived2.Mark = False
        Me.dfNetworkAdapterReceived2.Mask = ""
        Me.dfNetworkAdapterReceived2.MaxValue = 0.0R
        Me.dfNetworkAdapterReceived2.MinValue = 0.0R
        Me.dfNetworkAdapterReceived2.Name = "dfNetworkAdapterReceived2"
        Me.dfNetworkAdapterReceived2.OldName = ""
        Me.dfNetworkAdapterReceived2.PrimaryKey = False
        Me.dfNetworkAdapterReceived2.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterReceived2.ReadOnly = True
        Me.dfNetworkAdapterReceived2.ReadOnlyField = True
        Me.dfNetworkAdapterReceived2.ReducedEditable = False
        Me.dfNetworkAdapterReceived2.ShowHelp = False
        Me.dfNetworkAdapterReceived2.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkAdapterReceived2.SubMask = ""
        Me.dfNetworkAdapterReceived2.TabIndex = 7
        Me.dfNetworkAdapterReceived2.TabStop = False
        Me.dfNetworkAdapterReceived2.TextOnlyEditable = False
        Me.dfNetworkAdapterReceived2.ToolTipText = ""
        Me.dfNetworkAdapterReceived2.Valence = 0
        Me.dfNetworkAdapterReceived2.Value = ""
        '
        'dfNetworkAdapterSent2
        '
        Me.dfNetworkAdapterSent2.AutoTime = False
        Me.dfNetworkAdapterSent2.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterSent2.Code = Nothing
        Me.dfNetworkAdapterSent2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterSent2.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkAdapterSent2.Editable = False
        Me.dfNetworkAdapterSent2.ErrorProvider = True
        Me.dfNetworkAdapterSent2.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterSent2.FitToGrid = False
        Me.dfNetworkAdapterSent2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterSent2.FixLanguage = False
        Me.dfNetworkAdapterSent2.Format = ""
        Me.dfNetworkAdapterSent2.HelpKeyword = Nothing
        Me.dfNetworkAdapterSent2.HelpNamespace = Nothing
        Me.dfNetworkAdapterSent2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterSent2.HelpString = Nothing
        Me.dfNetworkAdapterSent2.Location = New System.Drawing.Point(133, 73)
        Me.dfNetworkAdapterSent2.Mark = False
        Me.dfNetworkAdapterSent2.Mask = ""
        Me.dfNetworkAdapterSent2.MaxValue = 0.0R
        Me.dfNetworkAdapterSent2.MinValue = 0.0R
        Me.dfNetworkAdapterSent2.Name = "dfNetworkAdapterSent2"
        Me.dfNetworkAdapterSent2.OldName = ""
        Me.dfNetworkAdapterSent2.PrimaryKey = False
        Me.dfNetworkAdapterSent2.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterSent2.ReadOnly = True
        Me.dfNetworkAdapterSent2.ReadOnlyField = True
        Me.dfNetworkAdapterSent2.ReducedEditable = False
        Me.dfNetworkAdapterSent2.ShowHelp = False
        Me.dfNetworkAdapterSent2.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkAdapterSent2.SubMask = ""
        Me.dfNetworkAdapterSent2.TabIndex = 11
        Me.dfNetworkAdapterSent2.TabStop = False
        Me.dfNetworkAdapterSent2.TextOnlyEditable = False
        Me.dfNetworkAdapterSent2.ToolTipText = ""
        Me.dfNetworkAdapterSent2.Valence = 0
        Me.dfNetworkAdapterSent2.Value = ""
        '
        'dfNetworkAdapterSentErrors
        '
        Me.dfNetworkAdapterSentErrors.AutoTime = False
        Me.dfNetworkAdapterSentErrors.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterSentErrors.Code = Nothing
        Me.dfNetworkAdapterSentErrors.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterSentErrors.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkAdapterSentErrors.Editable = False
        Me.dfNetworkAdapterSentErrors.ErrorProvider = True
        Me.dfNetworkAdapterSentErrors.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterSentErrors.FitToGrid = False
        Me.dfNetworkAdapterSentErrors.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterSentErrors.FixLanguage = False
        Me.dfNetworkAdapterSentErrors.Format = ""
        Me.dfNetworkAdapterSentErrors.HelpKeyword = Nothing
        Me.dfNetworkAdapterSentErrors.HelpNamespace = Nothing
        Me.dfNetworkAdapterSentErrors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterSentErrors.HelpString = Nothing
        Me.dfNetworkAdapterSentErrors.Location = New System.Drawing.Point(763, 99)
        Me.dfNetworkAdapterSentErrors.Mark = False
        Me.dfNetworkAdapterSentErrors.Mask = ""
        Me.dfNetworkAdapterSentErrors.MaxValue = 0.0R
        Me.dfNetworkAdapterSentErrors.MinValue = 0.0R
        Me.dfNetworkAdapterSentErrors.Name = "dfNetworkAdapterSentErrors"
        Me.dfNetworkAdapterSentErrors.OldName = ""
        Me.dfNetworkAdapterSentErrors.PrimaryKey = False
        Me.dfNetworkAdapterSentErrors.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterSentErrors.ReadOnly = True
        Me.dfNetworkAdapterSentErrors.ReadOnlyField = True
        Me.dfNetworkAdapterSentErrors.ReducedEditable = False
        Me.dfNetworkAdapterSentErrors.ShowHelp = False
        Me.dfNetworkAdapterSentErrors.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkAdapterSentErrors.SubMask = ""
        Me.dfNetworkAdapterSentErrors.TabIndex = 25
        Me.dfNetworkAdapterSentErrors.TabStop = False
        Me.dfNetworkAdapterSentErrors.TextOnlyEditable = False
        Me.dfNetworkAdapterSentErrors.ToolTipText = ""
        Me.dfNetworkAdapterSentErrors.Valence = 0
        Me.dfNetworkAdapterSentErrors.Value = ""
        '
        'lbNetworkAdapterReceivedErrors
        '
        Me.lbNetworkAdapterReceivedErrors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkAdapterReceivedErrors.Editable = False
        Me.lbNetworkAdapterReceivedErrors.FitToGrid = False
        Me.lbNetworkAdapterReceivedErrors.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterReceivedErrors.FixLanguage = False
        Me.lbNetworkAdapterReceivedErrors.Glass = False
        Me.lbNetworkAdapterReceivedErrors.Heading = False
        Me.lbNetworkAdapterReceivedErrors.HelpKeyword = Nothing
        Me.lbNetworkAdapterReceivedErrors.HelpNamespace = Nothing
        Me.lbNetworkAdapterReceivedErrors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterReceivedErrors.HelpString = Nothing
        Me.lbNetworkAdapterReceivedErrors.Location = New System.Drawing.Point(7, 101)
        Me.lbNetworkAdapterReceivedErrors.Mark = False
        Me.lbNetworkAdapterReceivedErrors.Name = "lbNetworkAdapterReceivedErrors"
        Me.lbNetworkAdapterReceivedErrors.ReducedEditable = False
        Me.lbNetworkAdapterReceivedErrors.ShowHelp = False
        Me.lbNetworkAdapterReceivedErrors.Size = New System.Drawing.Size(294, 16)
        Me.lbNetworkAdapterReceivedErrors.TabIndex = 22
        Me.lbNetworkAdapterReceivedErrors.Text = "Eingehende Pakete Anzahl Paketfehler"
        Me.lbNetworkAdapterReceivedErrors.TextOnlyEditable = False
        '
        'dfNetworkAdapterReceivedErrors
        '
        Me.dfNetworkAdapterReceivedErrors.AutoTime = False
        Me.dfNetworkAdapterReceivedErrors.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterReceivedErrors.Code = Nothing
        Me.dfNetworkAdapterReceivedErrors.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterReceivedErrors.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkAdapterReceivedErrors.Editable = False
        Me.dfNetworkAdapterReceivedErrors.ErrorProvider = True
        Me.dfNetworkAdapterReceivedErrors.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterReceivedErrors.FitToGrid = False
        Me.dfNetworkAdapterReceivedErrors.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterReceivedErrors.FixLanguage = False
        Me.dfNetworkAdapterReceivedErrors.Format = ""
        Me.dfNetworkAdapterReceivedErrors.HelpKeyword = Nothing
        Me.dfNetworkAdapterReceivedErrors.HelpNamespace = Nothing
        Me.dfNetworkAdapterReceivedErrors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterReceivedErrors.HelpString = Nothing
        Me.dfNetworkAdapterReceivedErrors.Location = New System.Drawing.Point(339, 99)
        Me.dfNetworkAdapterReceivedErrors.Mark = False
        Me.dfNetworkAdapterReceivedErrors.Mask = ""
        Me.dfNetworkAdapterReceivedErrors.MaxValue = 0.0R
        Me.dfNetworkAdapterReceivedErrors.MinValue = 0.0R
        Me.dfNetworkAdapterReceivedErrors.Name = "dfNetworkAdapterReceivedErrors"
        Me.dfNetworkAdapterReceivedErrors.OldName = ""
        Me.dfNetworkAdapterReceivedErrors.PrimaryKey = False
        Me.dfNetworkAdapterReceivedErrors.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterReceivedErrors.ReadOnly = True
        Me.dfNetworkAdapterReceivedErrors.ReadOnlyField = True
        Me.dfNetworkAdapterReceivedErrors.ReducedEditable = False
        Me.dfNetworkAdapterReceivedErrors.ShowHelp = False
        Me.dfNetworkAdapterReceivedErrors.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkAdapterReceivedErrors.SubMask = ""
        Me.dfNetworkAdapterReceivedErrors.TabIndex = 23
        Me.dfNetworkAdapterReceivedErrors.TabStop = False
        Me.dfNetworkAdapterReceivedErrors.TextOnlyEditable = False
        Me.dfNetworkAdapterReceivedErrors.ToolTipText = ""
        Me.dfNetworkAdapterReceivedErrors.Valence = 0
        Me.dfNetworkAdapterReceivedErrors.Value = ""
        '
        'lbNetworkAdapterSentErrors
        '
        Me.lbNetworkAdapterSentErrors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkAdapterSentErrors.Editable = False
        Me.lbNetworkAdapterSentErrors.FitToGrid = False
        Me.lbNetworkAdapterSentErrors.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterSentErrors.FixLanguage = False
        Me.lbNetworkAdapterSentErrors.Glass = False
        Me.lbNetworkAdapterSentErrors.Heading = False
        Me.lbNetworkAdapterSentErrors.HelpKeyword = Nothing
        Me.lbNetworkAdapterSentErrors.HelpNamespace = Nothing
        Me.lbNetworkAdapterSentErrors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterSentErrors.HelpString = Nothing
        Me.lbNetworkAdapterSentErrors.Location = New System.Drawing.Point(428, 101)
        Me.lbNetworkAdapterSentErrors.Mark = False
        Me.lbNetworkAdapterSentErrors.Name = "lbNetworkAdapterSentErrors"
        Me.lbNetworkAdapterSentErrors.ReducedEditable = False
        Me.lbNetworkAdapterSentErrors.ShowHelp = False
        Me.lbNetworkAdapterSentErrors.Size = New System.Drawing.Size(276, 16)
        Me.lbNetworkAdapterSentErrors.TabIndex = 24
        Me.lbNetworkAdapterSentErrors.Text = "Ausgehende Pakete Anzahl Paketfehler"
        Me.lbNetworkAdapterSentErrors.TextOnlyEditable = False
        '
        'dfNetworkAdapterCurrentBandwidthPercent
        '
        Me.dfNetworkAdapterCurrentBandwidthPercent.AutoTime = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterCurrentBandwidthPercent.Code = Nothing
        Me.dfNetworkAdapterCurrentBandwidthPercent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterCurrentBandwidthPercent.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkAdapterCurrentBandwidthPercent.Editable = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.ErrorProvider = True
        Me.dfNetworkAdapterCurrentBandwidthPercent.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterCurrentBandwidthPercent.FitToGrid = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterCurrentBandwidthPercent.FixLanguage = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.Format = ""
        Me.dfNetworkAdapterCurrentBandwidthPercent.HelpKeyword = Nothing
        Me.dfNetworkAdapterCurrentBandwidthPercent.HelpNamespace = Nothing
        Me.dfNetworkAdapterCurrentBandwidthPercent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterCurrentBandwidthPercent.HelpString = Nothing
        Me.dfNetworkAdapterCurrentBandwidthPercent.Location = New System.Drawing.Point(763, 21)
        Me.dfNetworkAdapterCurrentBandwidthPercent.Mark = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.Mask = ""
        Me.dfNetworkAdapterCurrentBandwidthPercent.MaxValue = 0.0R
        Me.dfNetworkAdapterCurrentBandwidthPercent.MinValue = 0.0R
        Me.dfNetworkAdapterCurrentBandwidthPercent.Name = "dfNetworkAdapterCurrentBandwidthPercent"
        Me.dfNetworkAdapterCurrentBandwidthPercent.OldName = ""
        Me.dfNetworkAdapterCurrentBandwidthPercent.PrimaryKey = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterCurrentBandwidthPercent.ReadOnly = True
        Me.dfNetworkAdapterCurrentBandwidthPercent.ReadOnlyField = True
        Me.dfNetworkAdapterCurrentBandwidthPercent.ReducedEditable = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.ShowHelp = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.Size = New System.Drawing.Size(71, 20)
        Me.dfNetworkAdapterCurrentBandwidthPercent.SubMask = ""
        Me.dfNetworkAdapterCurrentBandwidthPercent.TabIndex = 5
        Me.dfNetworkAdapterCurrentBandwidthPercent.TabStop = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.TextOnlyEditable = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.ToolTipText = ""
        Me.dfNetworkAdapterCurrentBandwidthPercent.Valence = 0
        Me.dfNetworkAdapterCurrentBandwidthPercent.Value = ""
        '
        'lbNetworkAdapterCurrentBandwidthPercent
        '
        Me.lbNetworkAdapterCurrentBandwidthPercent.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNetworkAdapterCurrentBandwidthPercent.Editable = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.FitToGrid = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterCurrentBandwidthPercent.FixLanguage = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.Glass = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.Heading = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.HelpKeyword = Nothing
        Me.lbNetworkAdapterCurrentBandwidthPercent.HelpNamespace = Nothing
        Me.lbNetworkAdapterCurrentBandwidthPercent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterCurrentBandwidthPercent.HelpString = Nothing
        Me.lbNetworkAdapterCurrentBandwidthPercent.Location = New System.Drawing.Point(651, 23)
        Me.lbNetworkAdapterCurrentBandwidthPercent.Mark = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.Name = "lbNetworkAdapterCurrentBandwidthPercent"
        Me.lbNetworkAdapterCurrentBandwidthPercent.ReducedEditable = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.ShowHelp = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.Size = New System.Drawing.Size(63, 16)
        Me.lbNetworkAdapterCurrentBandwidthPercent.TabIndex = 4
        Me.lbNetworkAdapterCurrentBandwidthPercent.Text = "Auslastung"
        Me.lbNetworkAdapterCurrentBandwidthPercent.TextOnlyEditable = False
        '
        'dfNetworkAdapterCurrentBandwidth
        '
        Me.dfNetworkAdapterCurrentBandwidth.AutoTime = False
        Me.dfNetworkAdapterCurrentBandwidth.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterCurrentBandwidth.Code = Nothing
        Me.dfNetworkAdapterCurrentBandwidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterCurrentBandwidth.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfNetworkAdapterCurrentBandwidth.Editable = False
        Me.dfNetworkAdapterCurrentBandwidth.ErrorProvider = True
        Me.dfNetworkAdapterCurrentBandwidth.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterCurrentBandwidth.FitToGrid = False
        Me.dfNetworkAdapterCurrentBandwidth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterCurrentBandwidth.FixLanguage = False
        Me.dfNetworkAdapterCurrentBandwidth.Format = ""
        Me.dfNetworkAdapterCurrentBandwidth.HelpKeyword = Nothing
        Me.dfNetworkAdapterCurrentBandwidth.HelpNamespace = Nothing
        Me.dfNetworkAdapterCurrentBandwidth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterCurrentBandwidth.HelpString = Nothing
        Me.dfNetworkAdapterCurrentBandwidth.Location = New System.Drawing.Point(557, 21)
        Me.dfNetworkAdapterCurrentBandwidth.Mark = False
        Me.dfNetworkAdapterCurrentBandwidth.Mask = ""
        Me.dfNetworkAdapterCurrentBandwidth.MaxValue = 0.0R
        Me.dfNetworkAdapterCurrentBandwidth.MinValue = 0.0R
        Me.dfNetworkAdapterCurrentBandwidth.Name = "dfNetworkAdapterCurrentBandwidth"
        Me.dfNetworkAdapterCurrentBandwidth.OldName = ""
        Me.dfNetworkAdapterCurrentBandwidth.PrimaryKey = False
        Me.dfNetworkAdapterCurrentBandwidth.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterCurrentBandwidth.ReadOnly = True
        Me.dfNetworkAdapterCurrentBandwidth.ReadOnlyField = True
    End Sub

End Class
