Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Controls1
Imports Microsoft.Win32
Imports System.Management
Imports System.Printing
Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code"

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Me.tpGenerally.Name = "tpGenerally"
        Me.tpGenerally.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGenerally.Size = New System.Drawing.Size(849, 447)
        Me.tpGenerally.TabIndex = 0
        Me.tpGenerally.Text = "Allgemein"
        Me.tpGenerally.UseVisualStyleBackColor = True
        Me.frMyProgram.Controls.Add(Me.lbProgrammDate)
        Me.frMyProgram.Controls.Add(Me.dfModus)
        Me.frMyProgram.Controls.Add(Me.lbModus)
        Me.frMyProgram.Controls.Add(Me.dfApplicationPath)
        Me.frMyProgram.Controls.Add(Me.lbApplicationPath)
        Me.frMyProgram.Controls.Add(Me.lbProgramm)
        Me.frMyProgram.Controls.Add(Me.dfApplicationName)
        Me.frMyProgram.Controls.Add(Me.lbApplicationName)
        Me.frMyProgram.Controls.Add(Me.dfProgrammDate)
        Me.frMyProgram.Controls.Add(Me.dfProgramm)
        Me.frMyProgram.Cursor = System.Windows.Forms.Cursors.Default
        Me.frMyProgram.Editable = False
        Me.frMyProgram.FitToGrid = False
        Me.frMyProgram.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frMyProgram.FixLanguage = False
        Me.frMyProgram.Glass = False
        Me.frMyProgram.Location = New System.Drawing.Point(5, 360)
        Me.frMyProgram.Mark = False
        Me.frMyProgram.Name = "frMyProgram"
        Me.frMyProgram.ReducedEditable = False
        Me.frMyProgram.Root = False
        Me.frMyProgram.Size = New System.Drawing.Size(840, 81)
        Me.frMyProgram.TabIndex = 3
        Me.frMyProgram.TabStop = False
        Me.frMyProgram.Text = "Dieses Programm"
        Me.frMyProgram.TextOnlyEditable = False
        Me.frMyProgram.TranslateDeleteQuestion = ""
        '
        'lbProgrammDate
        '
        Me.lbProgrammDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbProgrammDate.Editable = False
        Me.lbProgrammDate.FitToGrid = False
        Me.lbProgrammDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProgrammDate.FixLanguage = False
        Me.lbProgrammDate.Glass = False
        Me.lbProgrammDate.Heading = False
        Me.lbProgrammDate.HelpKeyword = Nothing
        Me.lbProgrammDate.HelpNamespace = Nothing
        Me.lbProgrammDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProgrammDate.HelpString = Nothing
        Me.lbProgrammDate.Location = New System.Drawing.Point(675, 26)
        Me.lbProgrammDate.Mark = False
        Me.lbProgrammDate.Name = "lbProgrammDate"
        Me.lbProgrammDate.ReducedEditable = False
        Me.lbProgrammDate.ShowHelp = False
        Me.lbProgrammDate.Size = New System.Drawing.Size(34, 16)
        Me.lbProgrammDate.TabIndex = 6
        Me.lbProgrammDate.Text = "vom"
        Me.lbProgrammDate.TextOnlyEditable = False
        '
        'dfModus
        '
        Me.dfModus.AutoTime = False
        Me.dfModus.BackColor = System.Drawing.SystemColors.Control
        Me.dfModus.Code = Nothing
        Me.dfModus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfModus.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfModus.Editable = False
        Me.dfModus.ErrorProvider = True
        Me.dfModus.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfModus.FitToGrid = False
        Me.dfModus.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfModus.FixLanguage = False
        Me.dfModus.Format = ""
        Me.dfModus.HelpKeyword = Nothing
        Me.dfModus.HelpNamespace = Nothing
        Me.dfModus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfModus.HelpString = Nothing
        Me.dfModus.Location = New System.Drawing.Point(557, 48)
        Me.dfModus.Mark = False
        Me.dfModus.Mask = ""
        Me.dfModus.MaxValue = 0.0R
        Me.dfModus.MinValue = 0.0R
        Me.dfModus.Name = "dfModus"
        Me.dfModus.OldName = ""
        Me.dfModus.PrimaryKey = False
        Me.dfModus.PrimaryKeyIndex = 0
        Me.dfModus.ReadOnly = True
        Me.dfModus.ReadOnlyField = True
        Me.dfModus.ReducedEditable = False
        Me.dfModus.ShowHelp = False
        Me.dfModus.Size = New System.Drawing.Size(277, 20)
        Me.dfModus.SubMask = ""
        Me.dfModus.TabIndex = 0
        Me.dfModus.TabStop = False
        Me.dfModus.TextOnlyEditable = False
        Me.dfModus.ToolTipText = ""
        Me.dfModus.Valence = 0
        Me.dfModus.Value = ""
        '
        'lbModus
        '
        Me.lbModus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbModus.Editable = False
        Me.lbModus.FitToGrid = False
        Me.lbModus.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbModus.FixLanguage = False
        Me.lbModus.Glass = False
        Me.lbModus.Heading = False
        Me.lbModus.HelpKeyword = Nothing
        Me.lbModus.HelpNamespace = Nothing
        Me.lbModus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbModus.HelpString = Nothing
        Me.lbModus.Location = New System.Drawing.Point(428, 51)
        Me.lbModus.Mark = False
        Me.lbModus.Name = "lbModus"
        Me.lbModus.ReducedEditable = False
        Me.lbModus.ShowHelp = False
        Me.lbModus.Size = New System.Drawing.Size(60, 16)
        Me.lbModus.TabIndex = 9
        Me.lbModus.Text = "Modus"
        Me.lbModus.TextOnlyEditable = False
        '
        'dfApplicationPath
        '
        Me.dfApplicationPath.AutoTime = False
        Me.dfApplicationPath.BackColor = System.Drawing.SystemColors.Control
        Me.dfApplicationPath.Code = Nothing
        Me.dfApplicationPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfApplicationPath.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfApplicationPath.Editable = False
        Me.dfApplicationPath.ErrorProvider = True
        Me.dfApplicationPath.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfApplicationPath.FitToGrid = False
        Me.dfApplicationPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfApplicationPath.FixLanguage = False
        Me.dfApplicationPath.Format = ""
        Me.dfApplicationPath.HelpKeyword = Nothing
        Me.dfApplicationPath.HelpNamespace = Nothing
        Me.dfApplicationPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfApplicationPath.HelpString = Nothing
        Me.dfApplicationPath.Location = New System.Drawing.Point(133, 48)
        Me.dfApplicationPath.Mark = False
        Me.dfApplicationPath.Mask = ""
        Me.dfApplicationPath.MaxValue = 0.0R
        Me.dfApplicationPath.MinValue = 0.0R
        Me.dfApplicationPath.Name = "dfApplicationPath"
        Me.dfApplicationPath.OldName = ""
        Me.dfApplicationPath.PrimaryKey = False
        Me.dfApplicationPath.PrimaryKeyIndex = 0
        Me.dfApplicationPath.ReadOnly = True
        Me.dfApplicationPath.ReadOnlyField = True
        Me.dfApplicationPath.ReducedEditable = False
        Me.dfApplicationPath.ShowHelp = False
        Me.dfApplicationPath.Size = New System.Drawing.Size(277, 20)
        Me.dfApplicationPath.SubMask = ""
        Me.dfApplicationPath.TabIndex = 3
        Me.dfApplicationPath.TabStop = False
        Me.dfApplicationPath.TextOnlyEditable = False
        Me.dfApplicationPath.ToolTipText = ""
        Me.dfApplicationPath.Valence = 0
        Me.dfApplicationPath.Value = ""
        '
        'lbApplicationPath
        '
        Me.lbApplicationPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbApplicationPath.Editable = False
        Me.lbApplicationPath.FitToGrid = False
        Me.lbApplicationPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbApplicationPath.FixLanguage = False
        Me.lbApplicationPath.Glass = False
        Me.lbApplicationPath.Heading = False
        Me.lbApplicationPath.HelpKeyword = Nothing
        Me.lbApplicationPath.HelpNamespace = Nothing
        Me.lbApplicationPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbApplicationPath.HelpString = Nothing
        Me.lbApplicationPath.Location = New System.Drawing.Point(6, 51)
        Me.lbApplicationPath.Mark = False
        Me.lbApplicationPath.Name = "lbApplicationPath"
        Me.lbApplicationPath.ReducedEditable = False
        Me.lbApplicationPath.ShowHelp = False
        Me.lbApplicationPath.Size = New System.Drawing.Size(90, 16)
        Me.lbApplicationPath.TabIndex = 2
        Me.lbApplicationPath.Text = "Dateipfad"
        Me.lbApplicationPath.TextOnlyEditable = False
        '
        'lbProgramm
        '
        Me.lbProgramm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbProgramm.Editable = False
        Me.lbProgramm.FitToGrid = False
        Me.lbProgramm.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProgramm.FixLanguage = False
        Me.lbProgramm.Glass = False
        Me.lbProgramm.Heading = False
        Me.lbProgramm.HelpKeyword = Nothing
        Me.lbProgramm.HelpNamespace = Nothing
        Me.lbProgramm.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProgramm.HelpString = Nothing
        Me.lbProgramm.Location = New System.Drawing.Point(427, 25)
        Me.lbProgramm.Mark = False
        Me.lbProgramm.Name = "lbProgramm"
        Me.lbProgramm.ReducedEditable = False
        Me.lbProgramm.ShowHelp = False
        Me.lbProgramm.Size = New System.Drawing.Size(60, 16)
        Me.lbProgramm.TabIndex = 4
        Me.lbProgramm.Text = "Version"
        Me.lbProgramm.TextOnlyEditable = False
        '
        'dfApplicationName
        '
        Me.dfApplicationName.AutoTime = False
        Me.dfApplicationName.BackColor = System.Drawing.SystemColors.Control
        Me.dfApplicationName.Code = Nothing
        Me.dfApplicationName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfApplicationName.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfApplicationName.Editable = False
        Me.dfApplicationName.ErrorProvider = True
        Me.dfApplicationName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfApplicationName.FitToGrid = False
        Me.dfApplicationName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfApplicationName.FixLanguage = False
        Me.dfApplicationName.Format = ""
        Me.dfApplicationName.HelpKeyword = Nothing
        Me.dfApplicationName.HelpNamespace = Nothing
        Me.dfApplicationName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfApplicationName.HelpString = Nothing
        Me.dfApplicationName.Location = New System.Drawing.Point(133, 22)
        Me.dfApplicationName.Mark = False
        Me.dfApplicationName.Mask = ""
        Me.dfApplicationName.MaxValue = 0.0R
        Me.dfApplicationName.MinValue = 0.0R
        Me.dfApplicationName.Name = "dfApplicationName"
        Me.dfApplicationName.OldName = ""
        Me.dfApplicationName.PrimaryKey = False
        Me.dfApplicationName.PrimaryKeyIndex = 0
        Me.dfApplicationName.ReadOnly = True
        Me.dfApplicationName.ReadOnlyField = True
        Me.dfApplicationName.ReducedEditable = False
        Me.dfApplicationName.ShowHelp = False
        Me.dfApplicationName.Size = New System.Drawing.Size(277, 20)
        Me.dfApplicationName.SubMask = ""
        Me.dfApplicationName.TabIndex = 1
        Me.dfApplicationName.TabStop = False
        Me.dfApplicationName.TextOnlyEditable = False
        Me.dfApplicationName.ToolTipText = ""
        Me.dfApplicationName.Valence = 0
        Me.dfApplicationName.Value = ""
        '
        'lbApplicationName
        '
        Me.lbApplicationName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbApplicationName.Editable = False
        Me.lbApplicationName.FitToGrid = False
        Me.lbApplicationName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbApplicationName.FixLanguage = False
        Me.lbApplicationName.Glass = False
        Me.lbApplicationName.Heading = False
        Me.lbApplicationName.HelpKeyword = Nothing
        Me.lbApplicationName.HelpNamespace = Nothing
        Me.lbApplicationName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbApplicationName.HelpString = Nothing
        Me.lbApplicationName.Location = New System.Drawing.Point(6, 25)
        Me.lbApplicationName.Mark = False
        Me.lbApplicationName.Name = "lbApplicationName"
        Me.lbApplicationName.ReducedEditable = False
        Me.lbApplicationName.ShowHelp = False
        Me.lbApplicationName.Size = New System.Drawing.Size(123, 16)
        Me.lbApplicationName.TabIndex = 0
        Me.lbApplicationName.Text = "Name"
        Me.lbApplicationName.TextOnlyEditable = False
        '
        'dfProgrammDate
        '
        Me.dfProgrammDate.AutoTime = False
        Me.dfProgrammDate.BackColor = System.Drawing.SystemColors.Control
        Me.dfProgrammDate.Code = Nothing
        Me.dfProgrammDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfProgrammDate.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfProgrammDate.Editable = False
        Me.dfProgrammDate.ErrorProvider = True
        Me.dfProgrammDate.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfProgrammDate.FitToGrid = False
        Me.dfProgrammDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfProgrammDate.FixLanguage = False
        Me.dfProgrammDate.Format = ""
        Me.dfProgrammDate.HelpKeyword = Nothing
        Me.dfProgrammDate.HelpNamespace = Nothing
        Me.dfProgrammDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfProgrammDate.HelpString = Nothing
        Me.dfProgrammDate.Location = New System.Drawing.Point(715, 22)
        Me.dfProgrammDate.Mark = False
        Me.dfProgrammDate.Mask = ""
        Me.dfProgrammDate.MaxValue = 0.0R
        Me.dfProgrammDate.MinValue = 0.0R
        Me.dfProgrammDate.Name = "dfProgrammDate"
        Me.dfProgrammDate.OldName = ""
        Me.dfProgrammDate.PrimaryKey = False
        Me.dfProgrammDate.PrimaryKeyIndex = 0
        Me.dfProgrammDate.ReadOnly = True
        Me.dfProgrammDate.ReadOnlyField = True
        Me.dfProgrammDate.ReducedEditable = False
        Me.dfProgrammDate.ShowHelp = False
        Me.dfProgrammDate.Size = New System.Drawing.Size(119, 20)
        Me.dfProgrammDate.SubMask = ""
        Me.dfProgrammDate.TabIndex = 8
        Me.dfProgrammDate.TabStop = False
        Me.dfProgrammDate.TextOnlyEditable = False
        Me.dfProgrammDate.ToolTipText = ""
        Me.dfProgrammDate.Valence = 0
        Me.dfProgrammDate.Value = ""
        '
        'dfProgramm
        '
        Me.dfProgramm.AutoTime = False
        Me.dfProgramm.BackColor = System.Drawing.SystemColors.Control
        Me.dfProgramm.Code = Nothing
        Me.dfProgramm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfProgramm.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfProgramm.Editable = False
        Me.dfProgramm.ErrorProvider = True
        Me.dfProgramm.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfProgramm.FitToGrid = False
        Me.dfProgramm.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfProgramm.FixLanguage = False
        Me.dfProgramm.Format = ""
        Me.dfProgramm.HelpKeyword = Nothing
        Me.dfProgramm.HelpNamespace = Nothing
        Me.dfProgramm.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfProgramm.HelpString = Nothing
        Me.dfProgramm.Location = New System.Drawing.Point(557, 22)
        Me.dfProgramm.Mark = False
        Me.dfProgramm.Mask = ""
        Me.dfProgramm.MaxValue = 0.0R
        Me.dfProgramm.MinValue = 0.0R
        Me.dfProgramm.Name = "dfProgramm"
        Me.dfProgramm.OldName = ""
        Me.dfProgramm.PrimaryKey = False
        Me.dfProgramm.PrimaryKeyIndex = 0
        Me.dfProgramm.ReadOnly = True
        Me.dfProgramm.ReadOnlyField = True
        Me.dfProgramm.ReducedEditable = False
        Me.dfProgramm.ShowHelp = False
        Me.dfProgramm.Size = New System.Drawing.Size(102, 20)
        Me.dfProgramm.SubMask = ""
        Me.dfProgramm.TabIndex = 5
        Me.dfProgramm.TabStop = False
        Me.dfProgramm.TextOnlyEditable = False
        Me.dfProgramm.ToolTipText = ""
        Me.dfProgramm.Valence = 0
        Me.dfProgramm.Value = ""
        '
        'frFrameworks
        '
        Me.frFrameworks.Controls.Add(Me.coMono)
        Me.frFrameworks.Controls.Add(Me.lbMono)
        Me.frFrameworks.Controls.Add(Me.dfFramework)
        Me.frFrameworks.Controls.Add(Me.lbFramework)
        Me.frFrameworks.Controls.Add(Me.coJava)
        Me.frFrameworks.Controls.Add(Me.lbJava)
        Me.frFrameworks.Controls.Add(Me.coNet)
        Me.frFrameworks.Controls.Add(Me.lbNet)
        Me.frFrameworks.Cursor = System.Windows.Forms.Cursors.Default
        Me.frFrameworks.Editable = False
        Me.frFrameworks.FitToGrid = False
        Me.frFrameworks.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frFrameworks.FixLanguage = False
        Me.frFrameworks.Glass = False
        Me.frFrameworks.Location = New System.Drawing.Point(5, 123)
        Me.frFrameworks.Mark = False
        Me.frFrameworks.Name = "frFrameworks"
        Me.frFrameworks.ReducedEditable = False
        Me.frFrameworks.Root = False
        Me.frFrameworks.Size = New System.Drawing.Size(840, 91)
        Me.frFrameworks.TabIndex = 1
        Me.frFrameworks.TabStop = False
        Me.frFrameworks.Text = "Installierte Laufzeitumgebungen"
        Me.frFrameworks.TextOnlyEditable = False
        Me.frFrameworks.TranslateDeleteQuestion = ""
        '
        'coMono
        '
        Me.coMono.AutoCompleteInList = False
        Me.coMono.Code = Nothing
        Me.coMono.DropDownListAlternativeDrawMode = False
        Me.coMono.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coMono.Editable = False
        Me.coMono.FitToGrid = False
        Me.coMono.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coMono.FixLanguage = False
        Me.coMono.HelpKeyword = Nothing
        Me.coMono.HelpNamespace = Nothing
        Me.coMono.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coMono.HelpString = Nothing
        Me.coMono.LanguageBox = False
        Me.coMono.Location = New System.Drawing.Point(557, 56)
        Me.coMono.Mark = False
        Me.coMono.Name = "coMono"
        Me.coMono.OldName = ""
        Me.coMono.PrimaryKey = False
        Me.coMono.PrimaryKeyIndex = 0
        Me.coMono.PrimayKeyList = False
        Me.coMono.PrimayKeyListEmptyEntry = False
        Me.coMono.ReadOnly = False
        Me.coMono.ReducedEditable = False
        Me.coMono.ShowHelp = False
        Me.coMono.Size = New System.Drawing.Size(277, 21)
        Me.coMono.SqlStatement = Nothing
        Me.coMono.TabIndex = 7
        Me.coMono.TextOnlyEditable = False
        Me.coMono.ToolTipText = ""
        '
        'lbMono
        '
        Me.lbMono.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMono.Editable = False
        Me.lbMono.FitToGrid = False
        Me.lbMono.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMono.FixLanguage = False
        Me.lbMono.Glass = False
        Me.lbMono.Heading = False
        Me.lbMono.HelpKeyword = Nothing
        Me.lbMono.HelpNamespace = Nothing
        Me.lbMono.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMono.HelpString = Nothing
        Me.lbMono.Location = New System.Drawing.Point(426, 58)
        Me.lbMono.Mark = False
        Me.lbMono.Name = "lbMono"
        Me.lbMono.ReducedEditable = False
        Me.lbMono.ShowHelp = False
        Me.lbMono.Size = New System.Drawing.Size(93, 16)
        Me.lbMono.TabIndex = 6
        Me.lbMono.Text = "Mono"
        Me.lbMono.TextOnlyEditable = False
        '
        'dfFramework
        '
        Me.dfFramework.AutoTime = False
        Me.dfFramework.BackColor = System.Drawing.SystemColors.Control
        Me.dfFramework.Code = Nothing
        Me.dfFramework.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfFramework.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfFramework.Editable = False
        Me.dfFramework.ErrorProvider = True
        Me.dfFramework.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfFramework.FitToGrid = False
        Me.dfFramework.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfFramework.FixLanguage = False
        Me.dfFramework.Format = ""
        Me.dfFramework.HelpKeyword = Nothing
        Me.dfFramework.HelpNamespace = Nothing
        Me.dfFramework.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfFramework.HelpString = Nothing
        Me.dfFramework.Location = New System.Drawing.Point(254, 56)
        Me.dfFramework.Mark = False
        Me.dfFramework.Mask = ""
        Me.dfFramework.MaxValue = 0.0R
        Me.dfFramework.MinValue = 0.0R
        Me.dfFramework.Name = "dfFramework"
        Me.dfFramework.OldName = ""
        Me.dfFramework.PrimaryKey = False
        Me.dfFramework.PrimaryKeyIndex = 0
        Me.dfFramework.ReadOnly = True
        Me.dfFramework.ReadOnlyField = True
        Me.dfFramework.ReducedEditable = False
        Me.dfFramework.ShowHelp = False
        Me.dfFramework.Size = New System.Drawing.Size(156, 20)
        Me.dfFramework.SubMask = ""
        Me.dfFramework.TabIndex = 3
        Me.dfFramework.TabStop = False
        Me.dfFramework.TextOnlyEditable = False
        Me.dfFramework.ToolTipText = ""
        Me.dfFramework.Valence = 0
        Me.dfFramework.Value = ""
        '
        'lbFramework
        '
        Me.lbFramework.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFramework.Editable = False
        Me.lbFramework.FitToGrid = False
        Me.lbFramework.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFramework.FixLanguage = False
        Me.lbFramework.Glass = False
        Me.lbFramework.Heading = False
        Me.lbFramework.HelpKeyword = Nothing
        Me.lbFramework.HelpNamespace = Nothing
        Me.lbFramework.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFramework.HelpString = Nothing
        Me.lbFramework.Location = New System.Drawing.Point(6, 59)
        Me.lbFramework.Mark = False
        Me.lbFramework.Name = "lbFramework"
        Me.lbFramework.ReducedEditable = False
        Me.lbFramework.ShowHelp = False
        Me.lbFramework.Size = New System.Drawing.Size(242, 16)
        Me.lbFramework.TabIndex = 2
        Me.lbFramework.Text = "Aktuelle .Net Framework Laufzeitumgebung"
        Me.lbFramework.TextOnlyEditable = False
        '
        'coJava
        '
        Me.coJava.AutoCompleteInList = False
        Me.coJava.Code = Nothing
        Me.coJava.DropDownListAlternativeDrawMode = False
        Me.coJava.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coJava.Editable = False
        Me.coJava.FitToGrid = False
        Me.coJava.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJava.FixLanguage = False
        Me.coJava.HelpKeyword = Nothing
        Me.coJava.HelpNamespace = Nothing
        Me.coJava.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJava.HelpString = Nothing
        Me.coJava.LanguageBox = False
        Me.coJava.Location = New System.Drawing.Point(557, 28)
        Me.coJava.Mark = False
        Me.coJava.Name = "coJava"
        Me.coJava.OldName = ""
        Me.coJava.PrimaryKey = False
        Me.coJava.PrimaryKeyIndex = 0
        Me.coJava.PrimayKeyList = False
        Me.coJava.PrimayKeyListEmptyEntry = False
        Me.coJava.ReadOnly = False
        Me.coJava.ReducedEditable = False
        Me.coJava.ShowHelp = False
        Me.coJava.Size = New System.Drawing.Size(277, 21)
        Me.coJava.SqlStatement = Nothing
        Me.coJava.TabIndex = 5
        Me.coJava.TextOnlyEditable = False
        Me.coJava.ToolTipText = ""
        '
        'lbJava
        '
        Me.lbJava.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbJava.Editable = False
        Me.lbJava.FitToGrid = False
        Me.lbJava.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbJava.FixLanguage = False
        Me.lbJava.Glass = False
        Me.lbJava.Heading = False
        Me.lbJava.HelpKeyword = Nothing
        Me.lbJava.HelpNamespace = Nothing
        Me.lbJava.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbJava.HelpString = Nothing
        Me.lbJava.Location = New System.Drawing.Point(427, 30)
        Me.lbJava.Mark = False
        Me.lbJava.Name = "lbJava"
        Me.lbJava.ReducedEditable = False
        Me.lbJava.ShowHelp = False
        Me.lbJava.Size = New System.Drawing.Size(93, 16)
        Me.lbJava.TabIndex = 4
        Me.lbJava.Text = "Java"
        Me.lbJava.TextOnlyEditable = False
        '
        'coNet
        '
        Me.coNet.AutoCompleteInList = False
        Me.coNet.Code = Nothing
        Me.coNet.DropDownListAlternativeDrawMode = False
        Me.coNet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coNet.Editable = False
        Me.coNet.FitToGrid = False
        Me.coNet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coNet.FixLanguage = False
        Me.coNet.HelpKeyword = Nothing
        Me.coNet.HelpNamespace = Nothing
        Me.coNet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coNet.HelpString = Nothing
        Me.coNet.LanguageBox = False
        Me.coNet.Location = New System.Drawing.Point(133, 29)
        Me.coNet.Mark = False
        Me.coNet.Name = "coNet"
        Me.coNet.OldName = ""
        Me.coNet.PrimaryKey = False
        Me.coNet.PrimaryKeyIndex = 0
        Me.coNet.PrimayKeyList = False
        Me.coNet.PrimayKeyListEmptyEntry = False
        Me.coNet.ReadOnly = False
        Me.coNet.ReducedEditable = False
        Me.coNet.ShowHelp = False
        Me.coNet.Size = New System.Drawing.Size(277, 21)
        Me.coNet.SqlStatement = Nothing
        Me.coNet.TabIndex = 1
        Me.coNet.TextOnlyEditable = False
        Me.coNet.ToolTipText = ""
        '
        'lbNet
        '
        Me.lbNet.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNet.Editable = False
        Me.lbNet.FitToGrid = False
        Me.lbNet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNet.FixLanguage = False
        Me.lbNet.Glass = False
        Me.lbNet.Heading = False
        Me.lbNet.HelpKeyword = Nothing
        Me.lbNet.HelpNamespace = Nothing
        Me.lbNet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNet.HelpString = Nothing
        Me.lbNet.Location = New System.Drawing.Point(5, 31)
        Me.lbNet.Mark = False
        Me.lbNet.Name = "lbNet"
        Me.lbNet.ReducedEditable = False
        Me.lbNet.ShowHelp = False
        Me.lbNet.Size = New System.Drawing.Size(93, 16)
        Me.lbNet.TabIndex = 0
        Me.lbNet.Text = ".Net Framework"
        Me.lbNet.TextOnlyEditable = False
        '
        'frPrograms
        '
        Me.frPrograms.Controls.Add(Me.lbEMail)
        Me.frPrograms.Controls.Add(Me.dfEMail)
        Me.frPrograms.Controls.Add(Me.dfZip)
        Me.frPrograms.Controls.Add(Me.lbZip)
        Me.frPrograms.Controls.Add(Me.lbBrowser)
        Me.frPrograms.Controls.Add(Me.dfBrowser)
        Me.frPrograms.Controls.Add(Me.dfInstaller)
        Me.frPrograms.Controls.Add(Me.lbInstaller)
        Me.frPrograms.Controls.Add(Me.dfWordNew)
        Me.frPrograms.Controls.Add(Me.lbWordNew)
        Me.frPrograms.Controls.Add(Me.dfOO)
        Me.frPrograms.Controls.Add(Me.lbOO)
        Me.frPrograms.Controls.Add(Me.dfWord)
        Me.frPrograms.Controls.Add(Me.lbWord)
        Me.frPrograms.Controls.Add(Me.dfPdf)
        Me.frPrograms.Controls.Add(Me.lbPdf)
        Me.frPrograms.Cursor = System.Windows.Forms.Cursors.Default
        Me.frPrograms.Editable = False
        Me.frPrograms.FitToGrid = False
        Me.frPrograms.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrograms.FixLanguage = False
        Me.frPrograms.Glass = False
        Me.frPrograms.Location = New System.Drawing.Point(5, 220)
        Me.frPrograms.Mark = False
        Me.frPrograms.Name = "frPrograms"
        Me.frPrograms.ReducedEditable = False
        Me.frPrograms.Root = False
        Me.frPrograms.Size = New System.Drawing.Size(840, 134)
        Me.frPrograms.TabIndex = 2
        Me.frPrograms.TabStop = False
        Me.frPrograms.Text = "Installierte Programme"
        Me.frPrograms.TextOnlyEditable = False
        Me.frPrograms.TranslateDeleteQuestion = ""
        '
        'lbEMail
        '
        Me.lbEMail.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbEMail.Editable = False
        Me.lbEMail.FitToGrid = False
        Me.lbEMail.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbEMail.FixLanguage = False
        Me.lbEMail.Glass = False
        Me.lbEMail.Heading = False
        Me.lbEMail.HelpKeyword = Nothing
        Me.lbEMail.HelpNamespace = Nothing
        Me.lbEMail.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbEMail.HelpString = Nothing
        Me.lbEMail.Location = New System.Drawing.Point(428, 75)
        Me.lbEMail.Mark = False
        Me.lbEMail.Name = "lbEMail"
        Me.lbEMail.ReducedEditable = False
        Me.lbEMail.ShowHelp = False
        Me.lbEMail.Size = New System.Drawing.Size(125, 16)
        Me.lbEMail.TabIndex = 12
        Me.lbEMail.Text = "E-Mail"
        Me.lbEMail.TextOnlyEditable = False
        '
        'dfEMail
        '
        Me.dfEMail.AutoTime = False
        Me.dfEMail.BackColor = System.Drawing.SystemColors.Control
        Me.dfEMail.Code = Nothing
        Me.dfEMail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfEMail.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfEMail.Editable = False
        Me.dfEMail.ErrorProvider = True
        Me.dfEMail.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfEMail.FitToGrid = False
        Me.dfEMail.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEMail.FixLanguage = False
        Me.dfEMail.Format = ""
        Me.dfEMail.HelpKeyword = Nothing
        Me.dfEMail.HelpNamespace = Nothing
        Me.dfEMail.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEMail.HelpString = Nothing
        Me.dfEMail.Location = New System.Drawing.Point(557, 73)
        Me.dfEMail.Mark = False
        Me.dfEMail.Mask = ""
        Me.dfEMail.MaxValue = 0.0R
        Me.dfEMail.MinValue = 0.0R
        Me.dfEMail.Name = "dfEMail"
        Me.dfEMail.OldName = ""
        Me.dfEMail.PrimaryKey = False
        Me.dfEMail.PrimaryKeyIndex = 0
        Me.dfEMail.ReadOnly = True
        Me.dfEMail.ReadOnlyField = True
        Me.dfEMail.ReducedEditable = False
        Me.dfEMail.ShowHelp = False
        Me.dfEMail.Size = New System.Drawing.Size(277, 20)
        Me.dfEMail.SubMask = ""
        Me.dfEMail.TabIndex = 13
        Me.dfEMail.TabStop = False
        Me.dfEMail.TextOnlyEditable = False
        Me.dfEMail.ToolTipText = ""
        Me.dfEMail.Valence = 0
        Me.dfEMail.Value = ""
        '
        'dfZip
        '
        Me.dfZip.AutoTime = False
        Me.dfZip.BackColor = System.Drawing.SystemColors.Control
        Me.dfZip.Code = Nothing
        Me.dfZip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfZip.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfZip.Editable = False
        Me.dfZip.ErrorProvider = True
        Me.dfZip.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfZip.FitToGrid = False
        Me.dfZip.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfZip.FixLanguage = False
        Me.dfZip.Format = ""
        Me.dfZip.HelpKeyword = Nothing
        Me.dfZip.HelpNamespace = Nothing
        Me.dfZip.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfZip.HelpString = Nothing
        Me.dfZip.Location = New System.Drawing.Point(557, 22)
        Me.dfZip.Mark = False
        Me.dfZip.Mask = ""
        Me.dfZip.MaxValue = 0.0R
        Me.dfZip.MinValue = 0.0R
        Me.dfZip.Name = "dfZip"
        Me.dfZip.OldName = ""
        Me.dfZip.PrimaryKey = False
        Me.dfZip.PrimaryKeyIndex = 0
        Me.dfZip.ReadOnly = True
        Me.dfZip.ReadOnlyField = True
        Me.dfZip.ReducedEditable = False
        Me.dfZip.ShowHelp = False
        Me.dfZip.Size = New System.Drawing.Size(277, 20)
        Me.dfZip.SubMask = ""
        Me.dfZip.TabIndex = 9
        Me.dfZip.TabStop = False
        Me.dfZip.TextOnlyEditable = False
        Me.dfZip.ToolTipText = ""
        Me.dfZip.Valence = 0
        Me.dfZip.Value = ""
        '
        'lbZip
        '
        Me.lbZip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbZip.Editable = False
        Me.lbZip.FitToGrid = False
        Me.lbZip.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbZip.FixLanguage = False
        Me.lbZip.Glass = False
        Me.lbZip.Heading = False
        Me.lbZip.HelpKeyword = Nothing
        Me.lbZip.HelpNamespace = Nothing
        Me.lbZip.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbZip.HelpString = Nothing
        Me.lbZip.Location = New System.Drawing.Point(428, 24)
        Me.lbZip.Mark = False
        Me.lbZip.Name = "lbZip"
        Me.lbZip.ReducedEditable = False
        Me.lbZip.ShowHelp = False
        Me.lbZip.Size = New System.Drawing.Size(125, 16)
        Me.lbZip.TabIndex = 8
        Me.lbZip.Text = "Zip"
        Me.lbZip.TextOnlyEditable = False
        '
        'lbBrowser
        '
        Me.lbBrowser.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbBrowser.Editable = False
        Me.lbBrowser.FitToGrid = False
        Me.lbBrowser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBrowser.FixLanguage = False
        Me.lbBrowser.Glass = False
        Me.lbBrowser.Heading = False
        Me.lbBrowser.HelpKeyword = Nothing
        Me.lbBrowser.HelpNamespace = Nothing
        Me.lbBrowser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBrowser.HelpString = Nothing
        Me.lbBrowser.Location = New System.Drawing.Point(428, 50)
        Me.lbBrowser.Mark = False
        Me.lbBrowser.Name = "lbBrowser"
        Me.lbBrowser.ReducedEditable = False
        Me.lbBrowser.ShowHelp = False
        Me.lbBrowser.Size = New System.Drawing.Size(125, 16)
        Me.lbBrowser.TabIndex = 10
        Me.lbBrowser.Text = "Browser"
        Me.lbBrowser.TextOnlyEditable = False
        '
        'dfBrowser
        '
        Me.dfBrowser.AutoTime = False
        Me.dfBrowser.BackColor = System.Drawing.SystemColors.Control
        Me.dfBrowser.Code = Nothing
        Me.dfBrowser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfBrowser.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfBrowser.Editable = False
        Me.dfBrowser.ErrorProvider = True
        Me.dfBrowser.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfBrowser.FitToGrid = False
        Me.dfBrowser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfBrowser.FixLanguage = False
        Me.dfBrowser.Format = ""
        Me.dfBrowser.HelpKeyword = Nothing
        Me.dfBrowser.HelpNamespace = Nothing
        Me.dfBrowser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfBrowser.HelpString = Nothing
        Me.dfBrowser.Location = New System.Drawing.Point(557, 48)
        Me.dfBrowser.Mark = False
        Me.dfBrowser.Mask = ""
        Me.dfBrowser.MaxValue = 0.0R
        Me.dfBrowser.MinValue = 0.0R
        Me.dfBrowser.Name = "dfBrowser"
        Me.dfBrowser.OldName = ""
        Me.dfBrowser.PrimaryKey = False
        Me.dfBrowser.PrimaryKeyIndex = 0
        Me.dfBrowser.ReadOnly = True
        Me.dfBrowser.ReadOnlyField = True
        Me.dfBrowser.ReducedEditable = False
        Me.dfBrowser.ShowHelp = False
        Me.dfBrowser.Size = New System.Drawing.Size(277, 20)
        Me.dfBrowser.SubMask = ""
        Me.dfBrowser.TabIndex = 11
        Me.dfBrowser.TabStop = False
        Me.dfBrowser.TextOnlyEditable = False
        Me.dfBrowser.ToolTipText = ""
        Me.dfBrowser.Valence = 0
        Me.dfBrowser.Value = ""
        '
        'dfInstaller
        '
        Me.dfInstaller.AutoTime = False
        Me.dfInstaller.BackColor = System.Drawing.SystemColors.Control
        Me.dfInstaller.Code = Nothing
        Me.dfInstaller.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfInstaller.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfInstaller.Editable = False
        Me.dfInstaller.ErrorProvider = True
        Me.dfInstaller.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfInstaller.FitToGrid = False
        Me.dfInstaller.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfInstaller.FixLanguage = False
        Me.dfInstaller.Format = ""
        Me.dfInstaller.HelpKeyword = Nothing
        Me.dfInstaller.HelpNamespace = Nothing
        Me.dfInstaller.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfInstaller.HelpString = Nothing
        Me.dfInstaller.Location = New System.Drawing.Point(557, 99)
        Me.dfInstaller.Mark = False
        Me.dfInstaller.Mask = ""
        Me.dfInstaller.MaxValue = 0.0R
        Me.dfInstaller.MinValue = 0.0R
        Me.dfInstaller.Name = "dfInstaller"
        Me.dfInstaller.OldName = ""
        Me.dfInstaller.PrimaryKey = False
        Me.dfInstaller.PrimaryKeyIndex = 0
        Me.dfInstaller.ReadOnly = True
        Me.dfInstaller.ReadOnlyField = True
        Me.dfInstaller.ReducedEditable = False
        Me.dfInstaller.ShowHelp = False
        Me.dfInstaller.Size = New System.Drawing.Size(277, 20)
        Me.dfInstaller.SubMask = ""
        Me.dfInstaller.TabIndex = 15
        Me.dfInstaller.TabStop = False
        Me.dfInstaller.TextOnlyEditable = False
        Me.dfInstaller.ToolTipText = ""
        Me.dfInstaller.Valence = 0
        Me.dfInstaller.Value = ""
        '
        'lbInstaller
        '
        Me.lbInstaller.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbInstaller.Editable = False
        Me.lbInstaller.FitToGrid = False
        Me.lbInstaller.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbInstaller.FixLanguage = False
        Me.lbInstaller.Glass = False
        Me.lbInstaller.Heading = False
        Me.lbInstaller.HelpKeyword = Nothing
        Me.lbInstaller.HelpNamespace = Nothing
        Me.lbInstaller.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbInstaller.HelpString = Nothing
        Me.lbInstaller.Location = New System.Drawing.Point(428, 101)
        Me.lbInstaller.Mark = False
        Me.lbInstaller.Name = "lbInstaller"
        Me.lbInstaller.ReducedEditable = False
        Me.lbInstaller.ShowHelp = False
        Me.lbInstaller.Size = New System.Drawing.Size(125, 16)
        Me.lbInstaller.TabIndex = 14
        Me.lbInstaller.Text = "Windows Installer"
        Me.lbInstaller.TextOnlyEditable = False
        '
        'dfWordNew
        '
        Me.dfWordNew.AutoTime = False
        Me.dfWordNew.BackColor = System.Drawing.SystemColors.Control
        Me.dfWordNew.Code = Nothing
        Me.dfWordNew.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfWordNew.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfWordNew.Editable = False
        Me.dfWordNew.ErrorProvider = True
        Me.dfWordNew.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfWordNew.FitToGrid = False
        Me.dfWordNew.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfWordNew.FixLanguage = False
        Me.dfWordNew.Format = ""
        Me.dfWordNew.HelpKeyword = Nothing
        Me.dfWordNew.HelpNamespace = Nothing
        Me.dfWordNew.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfWordNew.HelpString = Nothing
        Me.dfWordNew.Location = New System.Drawing.Point(133, 73)
        Me.dfWordNew.Mark = False
        Me.dfWordNew.Mask = ""
        Me.dfWordNew.MaxValue = 0.0R
        Me.dfWordNew.MinValue = 0.0R
        Me.dfWordNew.Name = "dfWordNew"
        Me.dfWordNew.OldName = ""
        Me.dfWordNew.PrimaryKey = False
        Me.dfWordNew.PrimaryKeyIndex = 0
        Me.dfWordNew.ReadOnly = True
        Me.dfWordNew.ReadOnlyField = True
        Me.dfWordNew.ReducedEditable = False
        Me.dfWordNew.ShowHelp = False
        Me.dfWordNew.Size = New System.Drawing.Size(277, 20)
        Me.dfWordNew.SubMask = ""
        Me.dfWordNew.TabIndex = 5
        Me.dfWordNew.TabStop = False
        Me.dfWordNew.TextOnlyEditable = False
        Me.dfWordNew.ToolTipText = ""
        Me.dfWordNew.Valence = 0
        Me.dfWordNew.Value = ""
        '
        'lbWordNew
        '
        Me.lbWordNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbWordNew.Editable = False
        Me.lbWordNew.FitToGrid = False
        Me.lbWordNew.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbWordNew.FixLanguage = False
        Me.lbWordNew.Glass = False
        Me.lbWordNew.Heading = False
        Me.lbWordNew.HelpKeyword = Nothing
        Me.lbWordNew.HelpNamespace = Nothing
        Me.lbWordNew.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbWordNew.HelpString = Nothing
        Me.lbWordNew.Location = New System.Drawing.Point(6, 75)
        Me.lbWordNew.Mark = False
        Me.lbWordNew.Name = "lbWordNew"
        Me.lbWordNew.ReducedEditable = False
        Me.lbWordNew.ShowHelp = False
        Me.lbWordNew.Size = New System.Drawing.Size(121, 16)
        Me.lbWordNew.TabIndex = 4
        Me.lbWordNew.Text = "Word ab Version 2007"
        Me.lbWordNew.TextOnlyEditable = False
        '
        'dfOO
        '
        Me.dfOO.AutoTime = False
        Me.dfOO.BackColor = System.Drawing.SystemColors.Control
        Me.dfOO.Code = Nothing
        Me.dfOO.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfOO.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfOO.Editable = False
        Me.dfOO.ErrorProvider = True
        Me.dfOO.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfOO.FitToGrid = False
        Me.dfOO.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfOO.FixLanguage = False
        Me.dfOO.Format = ""
        Me.dfOO.HelpKeyword = Nothing
        Me.dfOO.HelpNamespace = Nothing
        Me.dfOO.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfOO.HelpString = Nothing
        Me.dfOO.Location = New System.Drawing.Point(133, 99)
        Me.dfOO.Mark = False
        Me.dfOO.Mask = ""
        Me.dfOO.MaxValue = 0.0R
        Me.dfOO.MinValue = 0.0R
        Me.dfOO.Name = "dfOO"
        Me.dfOO.OldName = ""
        Me.dfOO.PrimaryKey = False
        Me.dfOO.PrimaryKeyIndex = 0
        Me.dfOO.ReadOnly = True
        Me.dfOO.ReadOnlyField = True
        Me.dfOO.ReducedEditable = False
        Me.dfOO.ShowHelp = False
        Me.dfOO.Size = New System.Drawing.Size(277, 20)
        Me.dfOO.SubMask = ""
        Me.dfOO.TabIndex = 7
        Me.dfOO.TabStop = False
        Me.dfOO.TextOnlyEditable = False
        Me.dfOO.ToolTipText = ""
        Me.dfOO.Valence = 0
        Me.dfOO.Value = ""
        '
        'lbOO
        '
        Me.lbOO.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbOO.Editable = False
        Me.lbOO.FitToGrid = False
        Me.lbOO.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbOO.FixLanguage = False
        Me.lbOO.Glass = False
        Me.lbOO.Heading = False
        Me.lbOO.HelpKeyword = Nothing
        Me.lbOO.HelpNamespace = Nothing
        Me.lbOO.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbOO.HelpString = Nothing
        Me.lbOO.Location = New System.Drawing.Point(6, 101)
        Me.lbOO.Mark = False
        Me.lbOO.Name = "lbOO"
        Me.lbOO.ReducedEditable = False
        Me.lbOO.ShowHelp = False
        Me.lbOO.Size = New System.Drawing.Size(121, 16)
        Me.lbOO.TabIndex = 6
        Me.lbOO.Text = "OpenOffice/StarOffice"
        Me.lbOO.TextOnlyEditable = False
        '
        'dfWord
        '
        Me.dfWord.AutoTime = False
        Me.dfWord.BackColor = System.Drawing.SystemColors.Control
        Me.dfWord.Code = Nothing
        Me.dfWord.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfWord.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfWord.Editable = False
        Me.dfWord.ErrorProvider = True
        Me.dfWord.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfWord.FitToGrid = False
        Me.dfWord.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfWord.FixLanguage = False
        Me.dfWord.Format = ""
        Me.dfWord.HelpKeyword = Nothing
        Me.dfWord.HelpNamespace = Nothing
        Me.dfWord.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfWord.HelpString = Nothing
        Me.dfWord.Location = New System.Drawing.Point(133, 48)
        Me.dfWord.Mark = False
        Me.dfWord.Mask = ""
        Me.dfWord.MaxValue = 0.0R
        Me.dfWord.MinValue = 0.0R
        Me.dfWord.Name = "dfWord"
        Me.dfWord.OldName = ""
        Me.dfWord.PrimaryKey = False
        Me.dfWord.PrimaryKeyIndex = 0
        Me.dfWord.ReadOnly = True
        Me.dfWord.ReadOnlyField = True
        Me.dfWord.ReducedEditable = False
        Me.dfWord.ShowHelp = False
        Me.dfWord.Size = New System.Drawing.Size(277, 20)
        Me.dfWord.SubMask = ""
        Me.dfWord.TabIndex = 3
        Me.dfWord.TabStop = False
        Me.dfWord.TextOnlyEditable = False
        Me.dfWord.ToolTipText = ""
        Me.dfWord.Valence = 0
        Me.dfWord.Value = ""
        '
        'lbWord
        '
        Me.lbWord.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbWord.Editable = False
        Me.lbWord.FitToGrid = False
        Me.lbWord.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbWord.FixLanguage = False
        Me.lbWord.Glass = False
        Me.lbWord.Heading = False
        Me.lbWord.HelpKeyword = Nothing
        Me.lbWord.HelpNamespace = Nothing
        Me.lbWord.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbWord.HelpString = Nothing
        Me.lbWord.Location = New System.Drawing.Point(6, 50)
        Me.lbWord.Mark = False
        Me.lbWord.Name = "lbWord"
        Me.lbWord.ReducedEditable = False
        Me.lbWord.ShowHelp = False
        Me.lbWord.Size = New System.Drawing.Size(121, 16)
        Me.lbWord.TabIndex = 2
        Me.lbWord.Text = "Word"
        Me.lbWord.TextOnlyEditable = False
        '
        'dfPdf
        '
        Me.dfPdf.AutoTime = False
        Me.dfPdf.BackColor = System.Drawing.SystemColors.Control
        Me.dfPdf.Code = Nothing
        Me.dfPdf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPdf.DataFieldType = Controls1.DataField.eFieldType.NORMAL_FIELD
        Me.dfPdf.Editable = False
        Me.dfPdf.ErrorProvider = True
        Me.dfPdf.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPdf.FitToGrid = False
        Me.dfPdf.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPdf.FixLanguage = False
        Me.dfPdf.Format = ""
        Me.dfPdf.HelpKeyword = Nothing
        Me.dfPdf.HelpNamespace = Nothing
        Me.dfPdf.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPdf.HelpString = Nothing
        Me.dfPdf.Location = New System.Drawing.Point(133, 22)
        Me.dfPdf.Mark = False
        Me.dfPdf.Mask = ""
        Me.dfPdf.MaxValue = 0.0R
        Me.dfPdf.MinValue = 0.0R
        Me.dfPdf.Name = "dfPdf"
        Me.dfPdf.OldName = ""
        Me.dfPdf.PrimaryKey = False
        Me.dfPdf.PrimaryKeyIndex = 0
        Me.dfPdf.ReadOnly = True
        Me.dfPdf.ReadOnlyField = True
        Me.dfPdf.ReducedEditable = False
        Me.dfPdf.ShowHelp = False
        Me.dfPdf.Size = New System.Drawing.Size(277, 20)
        Me.dfPdf.SubMask = ""
        Me.dfPdf.TabIndex = 1
        Me.dfPdf.TabStop = False
        Me.dfPdf.TextOnlyEditable = False
        Me.dfPdf.ToolTipText = ""
        Me.dfPdf.Valence = 0
        Me.dfPdf.Value = ""
        '
        'lbPdf
        '
        Me.lbPdf.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPdf.Editable = False
        Me.lbPdf.FitToGrid = False
        Me.lbPdf.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPdf.FixLanguage = False
        Me.lbPdf.Glass = False
        Me.lbPdf.Heading = False
        Me.lbPdf.HelpKeyword = Nothing
        Me.lbPdf.HelpNamespace = Nothing
        Me.lbPdf.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPdf.HelpString = Nothing
        Me.lbPdf.Location = New System.Drawing.Point(6, 24)
        Me.lbPdf.Mark = False
        Me.lbPdf.Name = "lbPdf"
        Me.lbPdf.ReducedEditable = False
        Me.lbPdf.ShowHelp = False
        Me.lbPdf.Size = New System.Drawing.Size(121, 16)
        Me.lbPdf.TabIndex = 0
        Me.lbPdf.Text = "PDF-Betrachter"
        Me.lbPdf.TextOnlyEditable = False
        '
        'tpHardware
        '
        Me.tpHardware.Controls.Add(Me.frHardware)
        Me.tpHardware.Controls.Add(Me.frPorts)
        Me.tpHardware.Controls.Add(Me.frCpu)
        Me.tpHardware.Location = New System.Drawing.Point(4, 22)
        Me.tpHardware.Name = "tpHardware"
        Me.tpHardware.Padding = New System.Windows.Forms.Padding(3)
        Me.tpHardware.Size = New System.Drawing.Size(849, 447)
        Me.tpHardware.TabIndex = 1
        Me.tpHardware.Text = "Hardware"
        Me.tpHardware.UseVisualStyleBackColor = True
        '
        'frHardware
        '
        Me.frHardware.Controls.Add(Me.dfFreePageFile)
        Me.frHardware.Controls.Add(Me.lbFreePageFile)
        Me.frHardware.Controls.Add(Me.lbPageFile)
        Me.frHardware.Controls.Add(Me.dfPageFile)
        Me.frHardware.Controls.Add(Me.dfFreeVirtualRam)
        Me.frHardware.Controls.Add(Me.lbFreeVirtualRam)
        Me.frHardware.Controls.Add(Me.lbVirtualRam)
        Me.frHardware.Controls.Add(Me.dfVirtualRam)
        Me.frHardware.Controls.Add(Me.dfFreeRam)
        Me.frHardware.Controls.Add(Me.lbFreeRam)
        Me.frHardware.Controls.Add(Me.lbRam)
        Me.frHardware.Controls.Add(Me.dfRam)
        Me.frHardware.Controls.Add(Me.lbBiosID)
        Me.frHardware.Controls.Add(Me.dfBiosID)
        Me.frHardware.Controls.Add(Me.lbBiosReleaseDate)
        Me.frHardware.Controls.Add(Me.lbPCManufacturer)
        Me.frHardware.Controls.Add(Me.dfBiosReleaseDate)
        Me.frHardware.Controls.Add(Me.dfPCManufacturer)
        Me.frHardware.Controls.Add(Me.lbBiosVersion)
    End Sub
#End Region
End Class
