Option Explicit On
Option Strict On

Imports System.Management
Imports System.Printing

Partial Public Class Systeminfo
  Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponentPart2()
    '
    'coNAIPAddress
    '
    Me.coNAIPAddress.PrimayKeyList = False
    Me.coNAIPAddress.PrimayKeyListEmptyEntry = False
    Me.coNAIPAddress.ReadOnly = False
    Me.coNAIPAddress.ReducedEditable = False
    Me.coNAIPAddress.ShowHelp = False
    Me.coNAIPAddress.Size = New System.Drawing.Size(277, 21)
    Me.coNAIPAddress.SqlStatement = Nothing
    Me.coNAIPAddress.TabIndex = 5
    Me.coNAIPAddress.TextOnlyEditable = False
    Me.coNAIPAddress.ToolTipText = ""
    '
    'lbNAIPAddress
    '
    Me.lbNAIPAddress.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbNAIPAddress.Editable = False
    Me.lbNAIPAddress.FitToGrid = False
    Me.lbNAIPAddress.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbNAIPAddress.FixLanguage = False
    Me.lbNAIPAddress.Glass = False
    Me.lbNAIPAddress.Heading = False
    Me.lbNAIPAddress.HelpKeyword = Nothing
    Me.lbNAIPAddress.HelpNamespace = Nothing
    Me.lbNAIPAddress.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbNAIPAddress.HelpString = Nothing
    Me.lbNAIPAddress.Location = New System.Drawing.Point(6, 80)
    Me.lbNAIPAddress.Mark = False
    Me.lbNAIPAddress.Name = "lbNAIPAddress"
    Me.lbNAIPAddress.ReducedEditable = False
    Me.lbNAIPAddress.ShowHelp = False
    Me.lbNAIPAddress.Size = New System.Drawing.Size(121, 16)
    Me.lbNAIPAddress.TabIndex = 4
    Me.lbNAIPAddress.Text = "IP-Adressen"
    Me.lbNAIPAddress.TextOnlyEditable = False
    '
    'lbActiveNetwork
    '
    Me.lbActiveNetwork.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbActiveNetwork.Editable = False
    Me.lbActiveNetwork.FitToGrid = False
    Me.lbActiveNetwork.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbActiveNetwork.FixLanguage = False
    Me.lbActiveNetwork.Glass = False
    Me.lbActiveNetwork.Heading = False
    Me.lbActiveNetwork.HelpKeyword = Nothing
    Me.lbActiveNetwork.HelpNamespace = Nothing
    Me.lbActiveNetwork.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbActiveNetwork.HelpString = Nothing
    Me.lbActiveNetwork.Location = New System.Drawing.Point(428, 24)
    Me.lbActiveNetwork.Mark = False
    Me.lbActiveNetwork.Name = "lbActiveNetwork"
    Me.lbActiveNetwork.ReducedEditable = False
    Me.lbActiveNetwork.ShowHelp = False
    Me.lbActiveNetwork.Size = New System.Drawing.Size(121, 16)
    Me.lbActiveNetwork.TabIndex = 8
    Me.lbActiveNetwork.Text = "Aktive Verbindung"
    Me.lbActiveNetwork.TextOnlyEditable = False
    '
    'coNAMACAddress
    '
    Me.coNAMACAddress.AutoCompleteInList = False
    Me.coNAMACAddress.Code = Nothing
    Me.coNAMACAddress.DropDownListAlternativeDrawMode = False
    Me.coNAMACAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coNAMACAddress.Editable = False
    Me.coNAMACAddress.FitToGrid = False
    Me.coNAMACAddress.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coNAMACAddress.FixLanguage = False
    Me.coNAMACAddress.HelpKeyword = Nothing
    Me.coNAMACAddress.HelpNamespace = Nothing
    Me.coNAMACAddress.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coNAMACAddress.HelpString = Nothing
    Me.coNAMACAddress.LanguageBox = False
    Me.coNAMACAddress.Location = New System.Drawing.Point(557, 75)
    Me.coNAMACAddress.Mark = False
    Me.coNAMACAddress.Name = "coNAMACAddress"
    Me.coNAMACAddress.OldName = ""
    Me.coNAMACAddress.PrimaryKey = False
    Me.coNAMACAddress.PrimaryKeyIndex = 0
    Me.coNAMACAddress.PrimayKeyList = False
    Me.coNAMACAddress.PrimayKeyListEmptyEntry = False
    Me.coNAMACAddress.ReadOnly = False
    Me.coNAMACAddress.ReducedEditable = False
    Me.coNAMACAddress.ShowHelp = False
    Me.coNAMACAddress.Size = New System.Drawing.Size(277, 21)
    Me.coNAMACAddress.SqlStatement = Nothing
    Me.coNAMACAddress.TabIndex = 13
    Me.coNAMACAddress.TextOnlyEditable = False
    Me.coNAMACAddress.ToolTipText = ""
    '
    'lbNAMACAddress
    '
    Me.lbNAMACAddress.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbNAMACAddress.Editable = False
    Me.lbNAMACAddress.FitToGrid = False
    Me.lbNAMACAddress.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbNAMACAddress.FixLanguage = False
    Me.lbNAMACAddress.Glass = False
    Me.lbNAMACAddress.Heading = False
    Me.lbNAMACAddress.HelpKeyword = Nothing
    Me.lbNAMACAddress.HelpNamespace = Nothing
    Me.lbNAMACAddress.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbNAMACAddress.HelpString = Nothing
    Me.lbNAMACAddress.Location = New System.Drawing.Point(428, 78)
    Me.lbNAMACAddress.Mark = False
    Me.lbNAMACAddress.Name = "lbNAMACAddress"
    Me.lbNAMACAddress.ReducedEditable = False
    Me.lbNAMACAddress.ShowHelp = False
    Me.lbNAMACAddress.Size = New System.Drawing.Size(93, 16)
    Me.lbNAMACAddress.TabIndex = 12
    Me.lbNAMACAddress.Text = "MAC-Adressen"
    Me.lbNAMACAddress.TextOnlyEditable = False
    '
    'coNAAdapterType
    '
    Me.coNAAdapterType.AutoCompleteInList = False
    Me.coNAAdapterType.Code = Nothing
    Me.coNAAdapterType.DropDownListAlternativeDrawMode = False
    Me.coNAAdapterType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coNAAdapterType.Editable = False
    Me.coNAAdapterType.FitToGrid = False
    Me.coNAAdapterType.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coNAAdapterType.FixLanguage = False
    Me.coNAAdapterType.HelpKeyword = Nothing
    Me.coNAAdapterType.HelpNamespace = Nothing
    Me.coNAAdapterType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coNAAdapterType.HelpString = Nothing
    Me.coNAAdapterType.LanguageBox = False
    Me.coNAAdapterType.Location = New System.Drawing.Point(133, 48)
    Me.coNAAdapterType.Mark = False
    Me.coNAAdapterType.Name = "coNAAdapterType"
    Me.coNAAdapterType.OldName = ""
    Me.coNAAdapterType.PrimaryKey = False
    Me.coNAAdapterType.PrimaryKeyIndex = 0
    Me.coNAAdapterType.PrimayKeyList = False
    Me.coNAAdapterType.PrimayKeyListEmptyEntry = False
    Me.coNAAdapterType.ReadOnly = False
    Me.coNAAdapterType.ReducedEditable = False
    Me.coNAAdapterType.ShowHelp = False
    Me.coNAAdapterType.Size = New System.Drawing.Size(277, 21)
    Me.coNAAdapterType.SqlStatement = Nothing
    Me.coNAAdapterType.TabIndex = 3
    Me.coNAAdapterType.TextOnlyEditable = False
    Me.coNAAdapterType.ToolTipText = ""
    '
    'lbNAAdapterType
    '
    Me.lbNAAdapterType.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbNAAdapterType.Editable = False
    Me.lbNAAdapterType.FitToGrid = False
    Me.lbNAAdapterType.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbNAAdapterType.FixLanguage = False
    Me.lbNAAdapterType.Glass = False
    Me.lbNAAdapterType.Heading = False
    Me.lbNAAdapterType.HelpKeyword = Nothing
    Me.lbNAAdapterType.HelpNamespace = Nothing
    Me.lbNAAdapterType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbNAAdapterType.HelpString = Nothing
    Me.lbNAAdapterType.Location = New System.Drawing.Point(6, 53)
    Me.lbNAAdapterType.Mark = False
    Me.lbNAAdapterType.Name = "lbNAAdapterType"
    Me.lbNAAdapterType.ReducedEditable = False
    Me.lbNAAdapterType.ShowHelp = False
    Me.lbNAAdapterType.Size = New System.Drawing.Size(93, 16)
    Me.lbNAAdapterType.TabIndex = 2
    Me.lbNAAdapterType.Text = "Typen"
    Me.lbNAAdapterType.TextOnlyEditable = False
    '
    'coNAManufacturer
    '
    Me.coNAManufacturer.AutoCompleteInList = False
    Me.coNAManufacturer.Code = Nothing
    Me.coNAManufacturer.DropDownListAlternativeDrawMode = False
    Me.coNAManufacturer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coNAManufacturer.Editable = False
    Me.coNAManufacturer.FitToGrid = False
    Me.coNAManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coNAManufacturer.FixLanguage = False
    Me.coNAManufacturer.HelpKeyword = Nothing
    Me.coNAManufacturer.HelpNamespace = Nothing
    Me.coNAManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coNAManufacturer.HelpString = Nothing
    Me.coNAManufacturer.LanguageBox = False
    Me.coNAManufacturer.Location = New System.Drawing.Point(557, 48)
    Me.coNAManufacturer.Mark = False
    Me.coNAManufacturer.Name = "coNAManufacturer"
    Me.coNAManufacturer.OldName = ""
    Me.coNAManufacturer.PrimaryKey = False
    Me.coNAManufacturer.PrimaryKeyIndex = 0
    Me.coNAManufacturer.PrimayKeyList = False
    Me.coNAManufacturer.PrimayKeyListEmptyEntry = False
    Me.coNAManufacturer.ReadOnly = False
    Me.coNAManufacturer.ReducedEditable = False
    Me.coNAManufacturer.ShowHelp = False
    Me.coNAManufacturer.Size = New System.Drawing.Size(277, 21)
    Me.coNAManufacturer.SqlStatement = Nothing
    Me.coNAManufacturer.TabIndex = 11
    Me.coNAManufacturer.TextOnlyEditable = False
    Me.coNAManufacturer.ToolTipText = ""
    '
    'lbNAManufacturer
    '
    Me.lbNAManufacturer.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbNAManufacturer.Editable = False
    Me.lbNAManufacturer.FitToGrid = False
    Me.lbNAManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbNAManufacturer.FixLanguage = False
    Me.lbNAManufacturer.Glass = False
    Me.lbNAManufacturer.Heading = False
    Me.lbNAManufacturer.HelpKeyword = Nothing
    Me.lbNAManufacturer.HelpNamespace = Nothing
    Me.lbNAManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbNAManufacturer.HelpString = Nothing
    Me.lbNAManufacturer.Location = New System.Drawing.Point(428, 51)
    Me.lbNAManufacturer.Mark = False
    Me.lbNAManufacturer.Name = "lbNAManufacturer"
    Me.lbNAManufacturer.ReducedEditable = False
    Me.lbNAManufacturer.ShowHelp = False
    Me.lbNAManufacturer.Size = New System.Drawing.Size(93, 16)
    Me.lbNAManufacturer.TabIndex = 10
    Me.lbNAManufacturer.Text = "Hersteller"
    Me.lbNAManufacturer.TextOnlyEditable = False
    '
    'coNAProductName
    '
    Me.coNAProductName.AutoCompleteInList = False
    Me.coNAProductName.Code = Nothing
    Me.coNAProductName.DropDownListAlternativeDrawMode = False
    Me.coNAProductName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coNAProductName.Editable = False
    Me.coNAProductName.FitToGrid = False
    Me.coNAProductName.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coNAProductName.FixLanguage = False
    Me.coNAProductName.HelpKeyword = Nothing
    Me.coNAProductName.HelpNamespace = Nothing
    Me.coNAProductName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coNAProductName.HelpString = Nothing
    Me.coNAProductName.LanguageBox = False
    Me.coNAProductName.Location = New System.Drawing.Point(133, 21)
    Me.coNAProductName.Mark = False
    Me.coNAProductName.Name = "coNAProductName"
    Me.coNAProductName.OldName = ""
    Me.coNAProductName.PrimaryKey = False
    Me.coNAProductName.PrimaryKeyIndex = 0
    Me.coNAProductName.PrimayKeyList = False
    Me.coNAProductName.PrimayKeyListEmptyEntry = False
    Me.coNAProductName.ReadOnly = False
    Me.coNAProductName.ReducedEditable = False
    Me.coNAProductName.ShowHelp = False
    Me.coNAProductName.Size = New System.Drawing.Size(277, 21)
    Me.coNAProductName.SqlStatement = Nothing
    Me.coNAProductName.TabIndex = 1
    Me.coNAProductName.TextOnlyEditable = False
    Me.coNAProductName.ToolTipText = ""
    '
    'lbNAProductName
    '
    Me.lbNAProductName.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbNAProductName.Editable = False
    Me.lbNAProductName.FitToGrid = False
    Me.lbNAProductName.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbNAProductName.FixLanguage = False
    Me.lbNAProductName.Glass = False
    Me.lbNAProductName.Heading = False
    Me.lbNAProductName.HelpKeyword = Nothing
    Me.lbNAProductName.HelpNamespace = Nothing
    Me.lbNAProductName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbNAProductName.HelpString = Nothing
    Me.lbNAProductName.Location = New System.Drawing.Point(6, 26)
    Me.lbNAProductName.Mark = False
    Me.lbNAProductName.Name = "lbNAProductName"
    Me.lbNAProductName.ReducedEditable = False
    Me.lbNAProductName.ShowHelp = False
    Me.lbNAProductName.Size = New System.Drawing.Size(93, 16)
    Me.lbNAProductName.TabIndex = 0
    Me.lbNAProductName.Text = "Netzwerkkarten"
    Me.lbNAProductName.TextOnlyEditable = False
    '
    'dfDomain
    '
    Me.dfDomain.AutoTime = False
    Me.dfDomain.BackColor = System.Drawing.SystemColors.Control
    Me.dfDomain.Code = Nothing
    Me.dfDomain.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfDomain.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfDomain.Editable = False
    Me.dfDomain.ErrorProvider = True
    Me.dfDomain.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfDomain.FitToGrid = False
    Me.dfDomain.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfDomain.FixLanguage = False
    Me.dfDomain.Format = ""
    Me.dfDomain.HelpKeyword = Nothing
    Me.dfDomain.HelpNamespace = Nothing
    Me.dfDomain.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfDomain.HelpString = Nothing
    Me.dfDomain.Location = New System.Drawing.Point(133, 103)
    Me.dfDomain.Mark = False
    Me.dfDomain.Mask = ""
    Me.dfDomain.MaxValue = 0
    Me.dfDomain.MinValue = 0
    Me.dfDomain.Name = "dfDomain"
    Me.dfDomain.OldName = ""
    Me.dfDomain.PrimaryKey = False
    Me.dfDomain.PrimaryKeyIndex = 0
    Me.dfDomain.ReadOnly = True
    Me.dfDomain.ReadOnlyField = True
    Me.dfDomain.ReducedEditable = False
    Me.dfDomain.ShowHelp = False
    Me.dfDomain.Size = New System.Drawing.Size(277, 20)
    Me.dfDomain.SubMask = ""
    Me.dfDomain.TabIndex = 7
    Me.dfDomain.TabStop = False
    Me.dfDomain.TextOnlyEditable = False
    Me.dfDomain.ToolTipText = ""
    Me.dfDomain.Valence = 0
    Me.dfDomain.Value = ""
    '
    'lbDomain
    '
    Me.lbDomain.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbDomain.Editable = False
    Me.lbDomain.FitToGrid = False
    Me.lbDomain.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbDomain.FixLanguage = False
    Me.lbDomain.Glass = False
    Me.lbDomain.Heading = False
    Me.lbDomain.HelpKeyword = Nothing
    Me.lbDomain.HelpNamespace = Nothing
    Me.lbDomain.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbDomain.HelpString = Nothing
    Me.lbDomain.Location = New System.Drawing.Point(6, 106)
    Me.lbDomain.Mark = False
    Me.lbDomain.Name = "lbDomain"
    Me.lbDomain.ReducedEditable = False
    Me.lbDomain.ShowHelp = False
    Me.lbDomain.Size = New System.Drawing.Size(123, 16)
    Me.lbDomain.TabIndex = 0
    Me.lbDomain.Text = "Domain"
    Me.lbDomain.TextOnlyEditable = False
    '
    'dfNetworkSend6
    '
    Me.dfNetworkSend6.AutoTime = False
    Me.dfNetworkSend6.BackColor = System.Drawing.SystemColors.Control
    Me.dfNetworkSend6.Code = Nothing
    Me.dfNetworkSend6.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfNetworkSend6.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfNetworkSend6.Editable = False
    Me.dfNetworkSend6.ErrorProvider = True
    Me.dfNetworkSend6.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfNetworkSend6.FitToGrid = False
    Me.dfNetworkSend6.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfNetworkSend6.FixLanguage = False
    Me.dfNetworkSend6.Format = ""
    Me.dfNetworkSend6.HelpKeyword = Nothing
    Me.dfNetworkSend6.HelpNamespace = Nothing
    Me.dfNetworkSend6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfNetworkSend6.HelpString = Nothing
    Me.dfNetworkSend6.Location = New System.Drawing.Point(133, 43)
    Me.dfNetworkSend6.Mark = False
    Me.dfNetworkSend6.Mask = ""
    Me.dfNetworkSend6.MaxValue = 0
    Me.dfNetworkSend6.MinValue = 0
    Me.dfNetworkSend6.Name = "dfNetworkSend6"
    Me.dfNetworkSend6.OldName = ""
    Me.dfNetworkSend6.PrimaryKey = False
    Me.dfNetworkSend6.PrimaryKeyIndex = 0
    Me.dfNetworkSend6.ReadOnly = True
    Me.dfNetworkSend6.ReadOnlyField = True
    Me.dfNetworkSend6.ReducedEditable = False
    Me.dfNetworkSend6.ShowHelp = False
    Me.dfNetworkSend6.Size = New System.Drawing.Size(71, 20)
    Me.dfNetworkSend6.SubMask = ""
    Me.dfNetworkSend6.TabIndex = 5
    Me.dfNetworkSend6.TabStop = False
    Me.dfNetworkSend6.TextOnlyEditable = False
    Me.dfNetworkSend6.ToolTipText = ""
    Me.dfNetworkSend6.Valence = 0
    Me.dfNetworkSend6.Value = ""
    '
    'dfNetworkReceived6
    '
    Me.dfNetworkReceived6.AutoTime = False
    Me.dfNetworkReceived6.BackColor = System.Drawing.SystemColors.Control
    Me.dfNetworkReceived6.Code = Nothing
    Me.dfNetworkReceived6.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfNetworkReceived6.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfNetworkReceived6.Editable = False
    Me.dfNetworkReceived6.ErrorProvider = True
    Me.dfNetworkReceived6.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfNetworkReceived6.FitToGrid = False
    Me.dfNetworkReceived6.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfNetworkReceived6.FixLanguage = False
    Me.dfNetworkReceived6.Format = ""
    Me.dfNetworkReceived6.HelpKeyword = Nothing
    Me.dfNetworkReceived6.HelpNamespace = Nothing
    Me.dfNetworkReceived6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfNetworkReceived6.HelpString = Nothing
    Me.dfNetworkReceived6.Location = New System.Drawing.Point(133, 17)
    Me.dfNetworkReceived6.Mark = False
    Me.dfNetworkReceived6.Mask = ""
    Me.dfNetworkReceived6.MaxValue = 0
    Me.dfNetworkReceived6.MinValue = 0
    Me.dfNetworkReceived6.Name = "dfNetworkReceived6"
    Me.dfNetworkReceived6.OldName = ""
    Me.dfNetworkReceived6.PrimaryKey = False
    Me.dfNetworkReceived6.PrimaryKeyIndex = 0
    Me.dfNetworkReceived6.ReadOnly = True
    Me.dfNetworkReceived6.ReadOnlyField = True
    Me.dfNetworkReceived6.ReducedEditable = False
    Me.dfNetworkReceived6.ShowHelp = False
    Me.dfNetworkReceived6.Size = New System.Drawing.Size(71, 20)
    Me.dfNetworkReceived6.SubMask = ""
    Me.dfNetworkReceived6.TabIndex = 1
    Me.dfNetworkReceived6.TabStop = False
    Me.dfNetworkReceived6.TextOnlyEditable = False
    Me.dfNetworkReceived6.ToolTipText = ""
    Me.dfNetworkReceived6.Valence = 0
    Me.dfNetworkReceived6.Value = ""
    '
    'dfNetworkSent
    '
    Me.dfNetworkSent.AutoTime = False
    Me.dfNetworkSent.BackColor = System.Drawing.SystemColors.Control
    Me.dfNetworkSent.Code = Nothing
    Me.dfNetworkSent.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfNetworkSent.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfNetworkSent.Editable = False
    Me.dfNetworkSent.ErrorProvider = True
    Me.dfNetworkSent.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfNetworkSent.FitToGrid = False
    Me.dfNetworkSent.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfNetworkSent.FixLanguage = False
    Me.dfNetworkSent.Format = ""
    Me.dfNetworkSent.HelpKeyword = Nothing
    Me.dfNetworkSent.HelpNamespace = Nothing
    Me.dfNetworkSent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfNetworkSent.HelpString = Nothing
    Me.dfNetworkSent.Location = New System.Drawing.Point(133, 43)
    Me.dfNetworkSent.Mark = False
    Me.dfNetworkSent.Mask = ""
    Me.dfNetworkSent.MaxValue = 0
    Me.dfNetworkSent.MinValue = 0
    Me.dfNetworkSent.Name = "dfNetworkSent"
    Me.dfNetworkSent.OldName = ""
    Me.dfNetworkSent.PrimaryKey = False
    Me.dfNetworkSent.PrimaryKeyIndex = 0
    Me.dfNetworkSent.ReadOnly = True
    Me.dfNetworkSent.ReadOnlyField = True
    Me.dfNetworkSent.ReducedEditable = False
    Me.dfNetworkSent.ShowHelp = False
    Me.dfNetworkSent.Size = New System.Drawing.Size(71, 20)
    Me.dfNetworkSent.SubMask = ""
    Me.dfNetworkSent.TabIndex = 5
    Me.dfNetworkSent.TabStop = False
    Me.dfNetworkSent.TextOnlyEditable = False
    Me.dfNetworkSent.ToolTipText = ""
    Me.dfNetworkSent.Valence = 0
    Me.dfNetworkSent.Value = ""
    '
    'lbNetworkSentTcp4
    '
    Me.lbNetworkSentTcp4.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbNetworkSentTcp4.Editable = False
    Me.lbNetworkSentTcp4.FitToGrid = False
    Me.lbNetworkSentTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbNetworkSentTcp4.FixLanguage = False
    Me.lbNetworkSentTcp4.Glass = False
    Me.lbNetworkSentTcp4.Heading = False
    Me.lbNetworkSentTcp4.HelpKeyword = Nothing
    Me.lbNetworkSentTcp4.HelpNamespace = Nothing
    Me.lbNetworkSentTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbNetworkSentTcp4.HelpString = Nothing
    Me.lbNetworkSentTcp4.Location = New System.Drawing.Point(6, 45)
    Me.lbNetworkSentTcp4.Mark = False
    Me.lbNetworkSentTcp4.Name = "lbNetworkSentTcp4"
    Me.lbNetworkSentTcp4.ReducedEditable = False
    Me.lbNetworkSentTcp4.ShowHelp = False
    Me.lbNetworkSentTcp4.Size = New System.Drawing.Size(121, 16)
    Me.lbNetworkSentTcp4.TabIndex = 4
    Me.lbNetworkSentTcp4.Text = "Ausgehende Pakete/s"
    Me.lbNetworkSentTcp4.TextOnlyEditable = False
    '
    'dfNetworkReceived
    '
    Me.dfNetworkReceived.AutoTime = False
    Me.dfNetworkReceived.BackColor = System.Drawing.SystemColors.Control
    Me.dfNetworkReceived.Code = Nothing
    Me.dfNetworkReceived.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfNetworkReceived.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfNetworkReceived.Editable = False
    Me.dfNetworkReceived.ErrorProvider = True
    Me.dfNetworkReceived.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfNetworkReceived.FitToGrid = False
    Me.dfNetworkReceived.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfNetworkReceived.FixLanguage = False
    Me.dfNetworkReceived.Format = ""
    Me.dfNetworkReceived.HelpKeyword = Nothing
    Me.dfNetworkReceived.HelpNamespace = Nothing
    Me.dfNetworkReceived.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfNetworkReceived.HelpString = Nothing
    Me.dfNetworkReceived.Location = New System.Drawing.Point(133, 17)
    Me.dfNetworkReceived.Mark = False
    Me.dfNetworkReceived.Mask = ""
    Me.dfNetworkReceived.MaxValue = 0
    Me.dfNetworkReceived.MinValue = 0
    Me.dfNetworkReceived.Name = "dfNetworkReceived"
    Me.dfNetworkReceived.OldName = ""
    Me.dfNetworkReceived.PrimaryKey = False
    Me.dfNetworkReceived.PrimaryKeyIndex = 0
    Me.dfNetworkReceived.ReadOnly = True
    Me.dfNetworkReceived.ReadOnlyField = True
    Me.dfNetworkReceived.ReducedEditable = False
    Me.dfNetworkReceived.ShowHelp = False
    Me.dfNetworkReceived.Size = New System.Drawing.Size(71, 20)
    Me.dfNetworkReceived.SubMask = ""
    Me.dfNetworkReceived.TabIndex = 1
    Me.dfNetworkReceived.TabStop = False
    Me.dfNetworkReceived.TextOnlyEditable = False
    Me.dfNetworkReceived.ToolTipText = ""
    Me.dfNetworkReceived.Valence = 0
    Me.dfNetworkReceived.Value = ""
    '
    'lbNetworkReceivedTcp4
    '
    Me.lbNetworkReceivedTcp4.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbNetworkReceivedTcp4.Editable = False
    Me.lbNetworkReceivedTcp4.FitToGrid = False
    Me.lbNetworkReceivedTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbNetworkReceivedTcp4.FixLanguage = False
    Me.lbNetworkReceivedTcp4.Glass = False
    Me.lbNetworkReceivedTcp4.Heading = False
    Me.lbNetworkReceivedTcp4.HelpKeyword = Nothing
    Me.lbNetworkReceivedTcp4.HelpNamespace = Nothing
    Me.lbNetworkReceivedTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbNetworkReceivedTcp4.HelpString = Nothing
    Me.lbNetworkReceivedTcp4.Location = New System.Drawing.Point(6, 19)
    Me.lbNetworkReceivedTcp4.Mark = False
    Me.lbNetworkReceivedTcp4.Name = "lbNetworkReceivedTcp4"
    Me.lbNetworkReceivedTcp4.ReducedEditable = False
    Me.lbNetworkReceivedTcp4.ShowHelp = False
    Me.lbNetworkReceivedTcp4.Size = New System.Drawing.Size(121, 16)
    Me.lbNetworkReceivedTcp4.TabIndex = 0
    Me.lbNetworkReceivedTcp4.Text = "Eingehende Pakete/s"
    Me.lbNetworkReceivedTcp4.TextOnlyEditable = False
    '
    'frEnergy
    '
    Me.frEnergy.Controls.Add(Me.lbBatteryChargeStatus)
    Me.frEnergy.Controls.Add(Me.dfBatteryChargeStatus)
    Me.frEnergy.Controls.Add(Me.dfBatteryLifeRemaining)
    Me.frEnergy.Controls.Add(Me.lbBatteryLifeRemaining)
    Me.frEnergy.Controls.Add(Me.dfBatteryFullLifetime)
    Me.frEnergy.Controls.Add(Me.lbBatteryFullLifetime)
    Me.frEnergy.Controls.Add(Me.lbStat)
    Me.frEnergy.Controls.Add(Me.prbStat)
    Me.frEnergy.Controls.Add(Me.dfPowerLineStatus)
    Me.frEnergy.Controls.Add(Me.lbPowerLineStatus)
    Me.frEnergy.Cursor = System.Windows.Forms.Cursors.Default
    Me.frEnergy.Editable = False
    Me.frEnergy.FitToGrid = False
    Me.frEnergy.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.frEnergy.FixLanguage = False
    Me.frEnergy.Glass = False
    Me.frEnergy.Location = New System.Drawing.Point(12, 511)
    Me.frEnergy.Mark = False
    Me.frEnergy.Name = "frEnergy"
    Me.frEnergy.ReducedEditable = False
    Me.frEnergy.Root = False
    Me.frEnergy.Size = New System.Drawing.Size(840, 79)
    Me.frEnergy.TabIndex = 2
    Me.frEnergy.TabStop = False
    Me.frEnergy.Text = "Energiestatus"
    Me.frEnergy.TextOnlyEditable = False
    Me.frEnergy.TranslateDeleteQuestion = ""
    '
    'lbBatteryChargeStatus
    '
    Me.lbBatteryChargeStatus.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbBatteryChargeStatus.Editable = False
    Me.lbBatteryChargeStatus.FitToGrid = False
    Me.lbBatteryChargeStatus.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbBatteryChargeStatus.FixLanguage = False
    Me.lbBatteryChargeStatus.Glass = False
    Me.lbBatteryChargeStatus.Heading = False
    Me.lbBatteryChargeStatus.HelpKeyword = Nothing
    Me.lbBatteryChargeStatus.HelpNamespace = Nothing
    Me.lbBatteryChargeStatus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbBatteryChargeStatus.HelpString = Nothing
    Me.lbBatteryChargeStatus.Location = New System.Drawing.Point(300, 25)
    Me.lbBatteryChargeStatus.Mark = False
    Me.lbBatteryChargeStatus.Name = "lbBatteryChargeStatus"
    Me.lbBatteryChargeStatus.ReducedEditable = False
    Me.lbBatteryChargeStatus.ShowHelp = False
    Me.lbBatteryChargeStatus.Size = New System.Drawing.Size(125, 16)
    Me.lbBatteryChargeStatus.TabIndex = 2
    Me.lbBatteryChargeStatus.Text = "Ladestatus Batterie"
    Me.lbBatteryChargeStatus.TextOnlyEditable = False
    '
    'dfBatteryChargeStatus
    '
    Me.dfBatteryChargeStatus.AutoTime = False
    Me.dfBatteryChargeStatus.BackColor = System.Drawing.SystemColors.Control
    Me.dfBatteryChargeStatus.Code = Nothing
    Me.dfBatteryChargeStatus.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfBatteryChargeStatus.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfBatteryChargeStatus.Editable = False
    Me.dfBatteryChargeStatus.ErrorProvider = True
    Me.dfBatteryChargeStatus.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfBatteryChargeStatus.FitToGrid = False
    Me.dfBatteryChargeStatus.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfBatteryChargeStatus.FixLanguage = False
    Me.dfBatteryChargeStatus.Format = ""
    Me.dfBatteryChargeStatus.HelpKeyword = Nothing
    Me.dfBatteryChargeStatus.HelpNamespace = Nothing
    Me.dfBatteryChargeStatus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfBatteryChargeStatus.HelpString = Nothing
    Me.dfBatteryChargeStatus.Location = New System.Drawing.Point(431, 22)
    Me.dfBatteryChargeStatus.Mark = False
    Me.dfBatteryChargeStatus.Mask = ""
    Me.dfBatteryChargeStatus.MaxValue = 0
    Me.dfBatteryChargeStatus.MinValue = 0
    Me.dfBatteryChargeStatus.Name = "dfBatteryChargeStatus"
    Me.dfBatteryChargeStatus.OldName = ""
    Me.dfBatteryChargeStatus.PrimaryKey = False
    Me.dfBatteryChargeStatus.PrimaryKeyIndex = 0
    Me.dfBatteryChargeStatus.ReadOnly = True
    Me.dfBatteryChargeStatus.ReadOnlyField = True
    Me.dfBatteryChargeStatus.ReducedEditable = False
    Me.dfBatteryChargeStatus.ShowHelp = False
    Me.dfBatteryChargeStatus.Size = New System.Drawing.Size(149, 20)
    Me.dfBatteryChargeStatus.SubMask = ""
    Me.dfBatteryChargeStatus.TabIndex = 3
    Me.dfBatteryChargeStatus.TabStop = False
    Me.dfBatteryChargeStatus.TextOnlyEditable = False
    Me.dfBatteryChargeStatus.ToolTipText = ""
    Me.dfBatteryChargeStatus.Valence = 0
    Me.dfBatteryChargeStatus.Value = ""
    '
    'dfBatteryLifeRemaining
    '
    Me.dfBatteryLifeRemaining.AutoTime = False
    Me.dfBatteryLifeRemaining.BackColor = System.Drawing.SystemColors.Control
    Me.dfBatteryLifeRemaining.Code = Nothing
    Me.dfBatteryLifeRemaining.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfBatteryLifeRemaining.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfBatteryLifeRemaining.Editable = False
    Me.dfBatteryLifeRemaining.ErrorProvider = True
    Me.dfBatteryLifeRemaining.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfBatteryLifeRemaining.FitToGrid = False
    Me.dfBatteryLifeRemaining.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfBatteryLifeRemaining.FixLanguage = False
    Me.dfBatteryLifeRemaining.Format = ""
    Me.dfBatteryLifeRemaining.HelpKeyword = Nothing
    Me.dfBatteryLifeRemaining.HelpNamespace = Nothing
    Me.dfBatteryLifeRemaining.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfBatteryLifeRemaining.HelpString = Nothing
    Me.dfBatteryLifeRemaining.Location = New System.Drawing.Point(763, 46)
    Me.dfBatteryLifeRemaining.Mark = False
    Me.dfBatteryLifeRemaining.Mask = ""
    Me.dfBatteryLifeRemaining.MaxValue = 0
    Me.dfBatteryLifeRemaining.MinValue = 0
    Me.dfBatteryLifeRemaining.Name = "dfBatteryLifeRemaining"
    Me.dfBatteryLifeRemaining.OldName = ""
    Me.dfBatteryLifeRemaining.PrimaryKey = False
    Me.dfBatteryLifeRemaining.PrimaryKeyIndex = 0
    Me.dfBatteryLifeRemaining.ReadOnly = True
    Me.dfBatteryLifeRemaining.ReadOnlyField = True
    Me.dfBatteryLifeRemaining.ReducedEditable = False
    Me.dfBatteryLifeRemaining.ShowHelp = False
    Me.dfBatteryLifeRemaining.Size = New System.Drawing.Size(71, 20)
    Me.dfBatteryLifeRemaining.SubMask = ""
    Me.dfBatteryLifeRemaining.TabIndex = 9
    Me.dfBatteryLifeRemaining.TabStop = False
    Me.dfBatteryLifeRemaining.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.dfBatteryLifeRemaining.TextOnlyEditable = False
    Me.dfBatteryLifeRemaining.ToolTipText = ""
    Me.dfBatteryLifeRemaining.Valence = 0
    Me.dfBatteryLifeRemaining.Value = ""
    '
    'lbBatteryLifeRemaining
    '
    Me.lbBatteryLifeRemaining.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbBatteryLifeRemaining.Editable = False
    Me.lbBatteryLifeRemaining.FitToGrid = False
    Me.lbBatteryLifeRemaining.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbBatteryLifeRemaining.FixLanguage = False
    Me.lbBatteryLifeRemaining.Glass = False
    Me.lbBatteryLifeRemaining.Heading = False
    Me.lbBatteryLifeRemaining.HelpKeyword = Nothing
    Me.lbBatteryLifeRemaining.HelpNamespace = Nothing
    Me.lbBatteryLifeRemaining.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbBatteryLifeRemaining.HelpString = Nothing
    Me.lbBatteryLifeRemaining.Location = New System.Drawing.Point(595, 48)
    Me.lbBatteryLifeRemaining.Mark = False
    Me.lbBatteryLifeRemaining.Name = "lbBatteryLifeRemaining"
    Me.lbBatteryLifeRemaining.ReducedEditable = False
    Me.lbBatteryLifeRemaining.ShowHelp = False
    Me.lbBatteryLifeRemaining.Size = New System.Drawing.Size(142, 16)
    Me.lbBatteryLifeRemaining.TabIndex = 8
    Me.lbBatteryLifeRemaining.Text = "Restliche Laufzeit (min)"
    Me.lbBatteryLifeRemaining.TextOnlyEditable = False
    '
    'dfBatteryFullLifetime
    '
    Me.dfBatteryFullLifetime.AutoTime = False
    Me.dfBatteryFullLifetime.BackColor = System.Drawing.SystemColors.Control
    Me.dfBatteryFullLifetime.Code = Nothing
    Me.dfBatteryFullLifetime.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfBatteryFullLifetime.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfBatteryFullLifetime.Editable = False
    Me.dfBatteryFullLifetime.ErrorProvider = True
    Me.dfBatteryFullLifetime.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfBatteryFullLifetime.FitToGrid = False
    Me.dfBatteryFullLifetime.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfBatteryFullLifetime.FixLanguage = False
    Me.dfBatteryFullLifetime.Format = ""
    Me.dfBatteryFullLifetime.HelpKeyword = Nothing
    Me.dfBatteryFullLifetime.HelpNamespace = Nothing
    Me.dfBatteryFullLifetime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfBatteryFullLifetime.HelpString = Nothing
    Me.dfBatteryFullLifetime.Location = New System.Drawing.Point(763, 19)
    Me.dfBatteryFullLifetime.Mark = False
    Me.dfBatteryFullLifetime.Mask = ""
    Me.dfBatteryFullLifetime.MaxValue = 0
    Me.dfBatteryFullLifetime.MinValue = 0
    Me.dfBatteryFullLifetime.Name = "dfBatteryFullLifetime"
    Me.dfBatteryFullLifetime.OldName = ""
    Me.dfBatteryFullLifetime.PrimaryKey = False
    Me.dfBatteryFullLifetime.PrimaryKeyIndex = 0
    Me.dfBatteryFullLifetime.ReadOnly = True
    Me.dfBatteryFullLifetime.ReadOnlyField = True
    Me.dfBatteryFullLifetime.ReducedEditable = False
    Me.dfBatteryFullLifetime.ShowHelp = False
    Me.dfBatteryFullLifetime.Size = New System.Drawing.Size(71, 20)
    Me.dfBatteryFullLifetime.SubMask = ""
    Me.dfBatteryFullLifetime.TabIndex = 5
    Me.dfBatteryFullLifetime.TabStop = False
    Me.dfBatteryFullLifetime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.dfBatteryFullLifetime.TextOnlyEditable = False
    Me.dfBatteryFullLifetime.ToolTipText = ""
    Me.dfBatteryFullLifetime.Valence = 0
    Me.dfBatteryFullLifetime.Value = ""
    '
    'lbBatteryFullLifetime
    '
    Me.lbBatteryFullLifetime.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbBatteryFullLifetime.Editable = False
    Me.lbBatteryFullLifetime.FitToGrid = False
    Me.lbBatteryFullLifetime.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbBatteryFullLifetime.FixLanguage = False
    Me.lbBatteryFullLifetime.Glass = False
    Me.lbBatteryFullLifetime.Heading = False
    Me.lbBatteryFullLifetime.HelpKeyword = Nothing
    Me.lbBatteryFullLifetime.HelpNamespace = Nothing
    Me.lbBatteryFullLifetime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbBatteryFullLifetime.HelpString = Nothing
    Me.lbBatteryFullLifetime.Location = New System.Drawing.Point(595, 25)
    Me.lbBatteryFullLifetime.Mark = False
    Me.lbBatteryFullLifetime.Name = "lbBatteryFullLifetime"
    Me.lbBatteryFullLifetime.ReducedEditable = False
    Me.lbBatteryFullLifetime.ShowHelp = False
    Me.lbBatteryFullLifetime.Size = New System.Drawing.Size(142, 13)
    Me.lbBatteryFullLifetime.TabIndex = 4
    Me.lbBatteryFullLifetime.Text = "Lebensdauer Batterie (min)"
    Me.lbBatteryFullLifetime.TextOnlyEditable = False
    '
    'lbStat
    '
    Me.lbStat.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbStat.Editable = False
    Me.lbStat.FitToGrid = False
    Me.lbStat.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbStat.FixLanguage = False
    Me.lbStat.Glass = False
    Me.lbStat.Heading = False
    Me.lbStat.HelpKeyword = Nothing
    Me.lbStat.HelpNamespace = Nothing
    Me.lbStat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbStat.HelpString = Nothing
    Me.lbStat.Location = New System.Drawing.Point(6, 48)
    Me.lbStat.Mark = False
    Me.lbStat.Name = "lbStat"
    Me.lbStat.ReducedEditable = False
    Me.lbStat.ShowHelp = False
    Me.lbStat.Size = New System.Drawing.Size(83, 16)
    Me.lbStat.TabIndex = 6
    Me.lbStat.Text = "Batteriestatus"
    Me.lbStat.TextOnlyEditable = False
    '
    'prbStat
    '
    Me.prbStat.Location = New System.Drawing.Point(133, 49)
    Me.prbStat.Name = "prbStat"
    Me.prbStat.Size = New System.Drawing.Size(447, 17)
    Me.prbStat.Step = 1
    Me.prbStat.TabIndex = 7
    '
    'dfPowerLineStatus
    '
    Me.dfPowerLineStatus.AutoTime = False
    Me.dfPowerLineStatus.BackColor = System.Drawing.SystemColors.Control
    Me.dfPowerLineStatus.Code = Nothing
    Me.dfPowerLineStatus.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfPowerLineStatus.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
    Me.dfPowerLineStatus.Editable = False
    Me.dfPowerLineStatus.ErrorProvider = True
    Me.dfPowerLineStatus.FieldType = Controls1.DataField.eFieldType2.Text
    Me.dfPowerLineStatus.FitToGrid = False
    Me.dfPowerLineStatus.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfPowerLineStatus.FixLanguage = False
    Me.dfPowerLineStatus.Format = ""
    Me.dfPowerLineStatus.HelpKeyword = Nothing
    Me.dfPowerLineStatus.HelpNamespace = Nothing
    Me.dfPowerLineStatus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfPowerLineStatus.HelpString = Nothing
    Me.dfPowerLineStatus.Location = New System.Drawing.Point(133, 22)
    Me.dfPowerLineStatus.Mark = False
    Me.dfPowerLineStatus.Mask = ""
    Me.dfPowerLineStatus.MaxValue = 0
    Me.dfPowerLineStatus.MinValue = 0
    Me.dfPowerLineStatus.Name = "dfPowerLineStatus"
    Me.dfPowerLineStatus.OldName = ""
    Me.dfPowerLineStatus.PrimaryKey = False
    Me.dfPowerLineStatus.PrimaryKeyIndex = 0
    Me.dfPowerLineStatus.ReadOnly = True
    Me.dfPowerLineStatus.ReadOnlyField = True
    Me.dfPowerLineStatus.ReducedEditable = False
    Me.dfPowerLineStatus.ShowHelp = False
    Me.dfPowerLineStatus.Size = New System.Drawing.Size(149, 20)
    Me.dfPowerLineStatus.SubMask = ""
    Me.dfPowerLineStatus.TabIndex = 1
    Me.dfPowerLineStatus.TabStop = False
    Me.dfPowerLineStatus.TextOnlyEditable = False
    Me.dfPowerLineStatus.ToolTipText = ""
    Me.dfPowerLineStatus.Valence = 0
    Me.dfPowerLineStatus.Value = ""
    '
    'lbPowerLineStatus
    '
    Me.lbPowerLineStatus.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbPowerLineStatus.Editable = False
    Me.lbPowerLineStatus.FitToGrid = False
    Me.lbPowerLineStatus.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbPowerLineStatus.FixLanguage = False
    Me.lbPowerLineStatus.Glass = False
    Me.lbPowerLineStatus.Heading = False
    Me.lbPowerLineStatus.HelpKeyword = Nothing
    Me.lbPowerLineStatus.HelpNamespace = Nothing
    Me.lbPowerLineStatus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbPowerLineStatus.HelpString = Nothing
    Me.lbPowerLineStatus.Location = New System.Drawing.Point(6, 25)
    Me.lbPowerLineStatus.Mark = False
    Me.lbPowerLineStatus.Name = "lbPowerLineStatus"
    Me.lbPowerLineStatus.ReducedEditable = False
    Me.lbPowerLineStatus.ShowHelp = False
    Me.lbPowerLineStatus.Size = New System.Drawing.Size(102, 16)
    Me.lbPowerLineStatus.TabIndex = 0
    Me.lbPowerLineStatus.Text = "Energieversorgung"
    Me.lbPowerLineStatus.TextOnlyEditable = False
    '
    'dtTimer
    '
    Me.dtTimer.Enabled = True
    Me.dtTimer.Interval = 1000
    '
    'lbDrives
    '
    Me.lbDrives.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbDrives.Editable = False
    Me.lbDrives.FitToGrid = False
    Me.lbDrives.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbDrives.FixLanguage = False
    Me.lbDrives.Glass = False
    Me.lbDrives.Heading = False
    Me.lbDrives.HelpKeyword = Nothing
    Me.lbDrives.HelpNamespace = Nothing
    Me.lbDrives.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbDrives.HelpString = Nothing
    Me.lbDrives.Location = New System.Drawing.Point(219, 55)
    Me.lbDrives.Mark = False
    Me.lbDrives.Name = "lbDrives"
    Me.lbDrives.ReducedEditable = False
    Me.lbDrives.ShowHelp = False
    Me.lbDrives.Size = New System.Drawing.Size(191, 16)
    Me.lbDrives.TabIndex = 8
    Me.lbDrives.Text = "Festplatten und Wechseldatenträger"
    Me.lbDrives.TextOnlyEditable = False
    '
    'coDrives
    '
    Me.coDrives.AutoCompleteInList = False
    Me.coDrives.Code = Nothing
    Me.coDrives.DropDownListAlternativeDrawMode = False
    Me.coDrives.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coDrives.Editable = False
    Me.coDrives.FitToGrid = False
    Me.coDrives.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coDrives.FixLanguage = False
    Me.coDrives.HelpKeyword = Nothing
    Me.coDrives.HelpNamespace = Nothing
    Me.coDrives.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coDrives.HelpString = Nothing
    Me.coDrives.LanguageBox = False
    Me.coDrives.Location = New System.Drawing.Point(431, 52)
    Me.coDrives.Mark = False
    Me.coDrives.Name = "coDrives"
    Me.coDrives.OldName = ""
    Me.coDrives.PrimaryKey = False
    Me.coDrives.PrimaryKeyIndex = 0
    Me.coDrives.PrimayKeyList = False
    Me.coDrives.PrimayKeyListEmptyEntry = False
    Me.coDrives.ReadOnly = False
    Me.coDrives.ReducedEditable = False
    Me.coDrives.ShowHelp = False
    Me.coDrives.Size = New System.Drawing.Size(403, 21)
    Me.coDrives.SqlStatement = Nothing
    Me.coDrives.TabIndex = 9
    Me.coDrives.TextOnlyEditable = False
    Me.coDrives.ToolTipText = ""
    '
    'lbOpticalDrives
    '
    Me.lbOpticalDrives.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbOpticalDrives.Editable = False
    Me.lbOpticalDrives.FitToGrid = False
    Me.lbOpticalDrives.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbOpticalDrives.FixLanguage = False
    Me.lbOpticalDrives.Glass = False
    Me.lbOpticalDrives.Heading = False
    Me.lbOpticalDrives.HelpKeyword = Nothing
    Me.lbOpticalDrives.HelpNamespace = Nothing
    Me.lbOpticalDrives.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbOpticalDrives.HelpString = Nothing
    Me.lbOpticalDrives.Location = New System.Drawing.Point(303, 28)
    Me.lbOpticalDrives.Mark = False
    Me.lbOpticalDrives.Name = "lbOpticalDrives"
    Me.lbOpticalDrives.ReducedEditable = False
    Me.lbOpticalDrives.ShowHelp = False
    Me.lbOpticalDrives.Size = New System.Drawing.Size(107, 16)
    Me.lbOpticalDrives.TabIndex = 6
    Me.lbOpticalDrives.Text = "Optische Laufwerke"
    Me.lbOpticalDrives.TextAlign = System.Drawing.ContentAlignment.TopRight
    Me.lbOpticalDrives.TextOnlyEditable = False
    '
    'coOpticalDrives
    '
    Me.coOpticalDrives.AutoCompleteInList = False
    Me.coOpticalDrives.Code = Nothing
    Me.coOpticalDrives.DropDownListAlternativeDrawMode = False
    Me.coOpticalDrives.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coOpticalDrives.Editable = False
    Me.coOpticalDrives.FitToGrid = False
    Me.coOpticalDrives.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coOpticalDrives.FixLanguage = False
    Me.coOpticalDrives.HelpKeyword = Nothing
    Me.coOpticalDrives.HelpNamespace = Nothing
    Me.coOpticalDrives.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coOpticalDrives.HelpString = Nothing
    Me.coOpticalDrives.LanguageBox = False
    Me.coOpticalDrives.Location = New System.Drawing.Point(431, 25)
    Me.coOpticalDrives.Mark = False
    Me.coOpticalDrives.Name = "coOpticalDrives"
    Me.coOpticalDrives.OldName = ""
    Me.coOpticalDrives.PrimaryKey = False
    Me.coOpticalDrives.PrimaryKeyIndex = 0
    Me.coOpticalDrives.PrimayKeyList = False
    Me.coOpticalDrives.PrimayKeyListEmptyEntry = False
    Me.coOpticalDrives.ReadOnly = False
    Me.coOpticalDrives.ReducedEditable = False
    Me.coOpticalDrives.ShowHelp = False
    Me.coOpticalDrives.Size = New System.Drawing.Size(403, 21)
    Me.coOpticalDrives.SqlStatement = Nothing
    Me.coOpticalDrives.TabIndex = 7
    Me.coOpticalDrives.TextOnlyEditable = False
    Me.coOpticalDrives.ToolTipText = ""
    '
    'lbSerialPorts
    '
    Me.lbSerialPorts.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbSerialPorts.Editable = False
    Me.lbSerialPorts.FitToGrid = False
    Me.lbSerialPorts.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbSerialPorts.FixLanguage = False
    Me.lbSerialPorts.Glass = False
    Me.lbSerialPorts.Heading = False
    Me.lbSerialPorts.HelpKeyword = Nothing
    Me.lbSerialPorts.HelpNamespace = Nothing
    Me.lbSerialPorts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbSerialPorts.HelpString = Nothing
    Me.lbSerialPorts.Location = New System.Drawing.Point(6, 55)
    Me.lbSerialPorts.Mark = False
    Me.lbSerialPorts.Name = "lbSerialPorts"
    Me.lbSerialPorts.ReducedEditable = False
    Me.lbSerialPorts.ShowHelp = False
    Me.lbSerialPorts.Size = New System.Drawing.Size(75, 16)
    Me.lbSerialPorts.TabIndex = 2
    Me.lbSerialPorts.Text = "Serielle Ports"
    Me.lbSerialPorts.TextOnlyEditable = False
    '
    'lbParallelPorts
    '
    Me.lbParallelPorts.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbParallelPorts.Editable = False
    Me.lbParallelPorts.FitToGrid = False
    Me.lbParallelPorts.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbParallelPorts.FixLanguage = False
    Me.lbParallelPorts.Glass = False
    Me.lbParallelPorts.Heading = False
    Me.lbParallelPorts.HelpKeyword = Nothing
    Me.lbParallelPorts.HelpNamespace = Nothing
    Me.lbParallelPorts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbParallelPorts.HelpString = Nothing
    Me.lbParallelPorts.Location = New System.Drawing.Point(6, 28)
    Me.lbParallelPorts.Mark = False
    Me.lbParallelPorts.Name = "lbParallelPorts"
    Me.lbParallelPorts.ReducedEditable = False
    Me.lbParallelPorts.ShowHelp = False
    Me.lbParallelPorts.Size = New System.Drawing.Size(121, 16)
    Me.lbParallelPorts.TabIndex = 0
    Me.lbParallelPorts.Text = "Parallele Ports"
    Me.lbParallelPorts.TextOnlyEditable = False
    '
    'coSerialPorts
    '
    Me.coSerialPorts.AutoCompleteInList = False
    Me.coSerialPorts.Code = Nothing
    Me.coSerialPorts.DropDownListAlternativeDrawMode = False
    Me.coSerialPorts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coSerialPorts.Editable = False
    Me.coSerialPorts.FitToGrid = False
    Me.coSerialPorts.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coSerialPorts.FixLanguage = False
    Me.coSerialPorts.HelpKeyword = Nothing
    Me.coSerialPorts.HelpNamespace = Nothing
    Me.coSerialPorts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coSerialPorts.HelpString = Nothing
    Me.coSerialPorts.LanguageBox = False
    Me.coSerialPorts.Location = New System.Drawing.Point(133, 52)
    Me.coSerialPorts.Mark = False
    Me.coSerialPorts.Name = "coSerialPorts"
    Me.coSerialPorts.OldName = ""
    Me.coSerialPorts.PrimaryKey = False
    Me.coSerialPorts.PrimaryKeyIndex = 0
    Me.coSerialPorts.PrimayKeyList = False
    Me.coSerialPorts.PrimayKeyListEmptyEntry = False
    Me.coSerialPorts.ReadOnly = False
    Me.coSerialPorts.ReducedEditable = False
    Me.coSerialPorts.ShowHelp = False
    Me.coSerialPorts.Size = New System.Drawing.Size(74, 21)
    Me.coSerialPorts.SqlStatement = Nothing
    Me.coSerialPorts.TabIndex = 3
    Me.coSerialPorts.TextOnlyEditable = False
    Me.coSerialPorts.ToolTipText = ""
    '
    'coParallelPorts
    '
    Me.coParallelPorts.AutoCompleteInList = False
    Me.coParallelPorts.Code = Nothing
    Me.coParallelPorts.DropDownListAlternativeDrawMode = False
    Me.coParallelPorts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coParallelPorts.Editable = False
    Me.coParallelPorts.FitToGrid = False
    Me.coParallelPorts.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coParallelPorts.FixLanguage = False
    Me.coParallelPorts.HelpKeyword = Nothing
    Me.coParallelPorts.HelpNamespace = Nothing
    Me.coParallelPorts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coParallelPorts.HelpString = Nothing
    Me.coParallelPorts.LanguageBox = False
    Me.coParallelPorts.Location = New System.Drawing.Point(133, 25)
    Me.coParallelPorts.Mark = False
    Me.coParallelPorts.Name = "coParallelPorts"
    Me.coParallelPorts.OldName = ""
    Me.coParallelPorts.PrimaryKey = False
    Me.coParallelPorts.PrimaryKeyIndex = 0
    Me.coParallelPorts.PrimayKeyList = False
    Me.coParallelPorts.PrimayKeyListEmptyEntry = False
    Me.coParallelPorts.ReadOnly = False
    Me.coParallelPorts.ReducedEditable = False
    Me.coParallelPorts.ShowHelp = False
    Me.coParallelPorts.Size = New System.Drawing.Size(74, 21)
    Me.coParallelPorts.SqlStatement = Nothing
    Me.coParallelPorts.TabIndex = 1
    Me.coParallelPorts.TextOnlyEditable = False
    Me.coParallelPorts.ToolTipText = ""
    '
    'tbMain
    '
    Me.tbMain.Controls.Add(Me.tpGenerally)
    Me.tbMain.Controls.Add(Me.tpHardware)
    Me.tbMain.Controls.Add(Me.tpGraphic)
    Me.tbMain.Controls.Add(Me.tpInternet)
    Me.tbMain.Controls.Add(Me.tpPrinter)
    Me.tbMain.Controls.Add(Me.tpCulture)
    Me.tbMain.Controls.Add(Me.tpDatabase)
    Me.tbMain.Location = New System.Drawing.Point(3, 32)
    Me.tbMain.Name = "tbMain"
    Me.tbMain.SelectedIndex = 0
    Me.tbMain.Size = New System.Drawing.Size(857, 473)
    Me.tbMain.TabIndex = 1
    '
    'tpGenerally
    '
    Me.tpGenerally.Controls.Add(Me.frMyProgram)
    Me.tpGenerally.Controls.Add(Me.frFrameworks)
    Me.tpGenerally.Controls.Add(Me.frPrograms)
    Me.tpGenerally.Controls.Add(Me.frSysteminfo)
    Me.tpGenerally.Location = New System.Drawing.Point(4, 22)
  End Sub

#End Region
End Class
