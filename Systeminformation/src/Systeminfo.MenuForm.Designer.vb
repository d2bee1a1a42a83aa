Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart14()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Systeminfo))
		Me.dfDatabaseName.ReadOnlyField = true
		Me.dfDatabaseName.ReducedEditable = false
		Me.dfDatabaseName.ShowHelp = false
		Me.dfDatabaseName.Size = New System.Drawing.Size(277, 20)
		Me.dfDatabaseName.SubMask = ""
		Me.dfDatabaseName.TabIndex = 9
		Me.dfDatabaseName.TabStop = false
		Me.dfDatabaseName.TextOnlyEditable = false
		Me.dfDatabaseName.ToolTipText = ""
		Me.dfDatabaseName.Valence = 0
		Me.dfDatabaseName.Value = ""
		Me.dfDatabaseType.AutoTime = false
		Me.dfDatabaseType.BackColor = System.Drawing.SystemColors.Control
		Me.dfDatabaseType.Code = Nothing
		Me.dfDatabaseType.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.dfDatabaseType.DataFieldType = CType(0,Controls1.DataField.eFieldType)
		Me.dfDatabaseType.Editable = false
		Me.dfDatabaseType.ErrorProvider = true
		Me.dfDatabaseType.FieldType = CType(0,Controls1.DataField.eFieldType2)
		Me.dfDatabaseType.FitToGrid = false
		Me.dfDatabaseType.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.dfDatabaseType.FixLanguage = false
		Me.dfDatabaseType.Format = ""
		Me.dfDatabaseType.HelpKeyword = Nothing
		Me.dfDatabaseType.HelpNamespace = Nothing
		Me.dfDatabaseType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.dfDatabaseType.HelpString = Nothing
		Me.dfDatabaseType.Location = New System.Drawing.Point(133, 22)
		Me.dfDatabaseType.Mark = false
		Me.dfDatabaseType.Mask = ""
		Me.dfDatabaseType.MaxValue = 0R
		Me.dfDatabaseType.MinValue = 0R
		Me.dfDatabaseType.Name = "dfDatabaseType"
		Me.dfDatabaseType.OldName = ""
		Me.dfDatabaseType.PrimaryKey = false
		Me.dfDatabaseType.PrimaryKeyIndex = 0
		Me.dfDatabaseType.ReadOnly = true
		Me.dfDatabaseType.ReadOnlyField = true
		Me.dfDatabaseType.ReducedEditable = false
		Me.dfDatabaseType.ShowHelp = false
		Me.dfDatabaseType.Size = New System.Drawing.Size(279, 20)
		Me.dfDatabaseType.SubMask = ""
		Me.dfDatabaseType.TabIndex = 1
		Me.dfDatabaseType.TabStop = false
		Me.dfDatabaseType.TextOnlyEditable = false
		Me.dfDatabaseType.ToolTipText = ""
		Me.dfDatabaseType.Valence = 0
		Me.dfDatabaseType.Value = ""
		Me.lbDatabase.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbDatabase.Editable = false
		Me.lbDatabase.FitToGrid = false
		Me.lbDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.lbDatabase.FixLanguage = false
		Me.lbDatabase.Glass = false
		Me.lbDatabase.Heading = false
		Me.lbDatabase.HelpKeyword = Nothing
		Me.lbDatabase.HelpNamespace = Nothing
		Me.lbDatabase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbDatabase.HelpString = Nothing
		Me.lbDatabase.Location = New System.Drawing.Point(428, 25)
		Me.lbDatabase.Mark = false
		Me.lbDatabase.Name = "lbDatabase"
		Me.lbDatabase.ReducedEditable = false
		Me.lbDatabase.ShowHelp = false
		Me.lbDatabase.Size = New System.Drawing.Size(123, 16)
		Me.lbDatabase.TabIndex = 2
		Me.lbDatabase.Text = "Version"
		Me.lbDatabase.TextOnlyEditable = false
		Me.dfDatabase.AutoTime = false
		Me.dfDatabase.BackColor = System.Drawing.SystemColors.Control
		Me.dfDatabase.Code = Nothing
		Me.dfDatabase.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.dfDatabase.DataFieldType = CType(0,Controls1.DataField.eFieldType)
		Me.dfDatabase.Editable = false
		Me.dfDatabase.ErrorProvider = true
		Me.dfDatabase.FieldType = CType(0,Controls1.DataField.eFieldType2)
		Me.dfDatabase.FitToGrid = false
		Me.dfDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.dfDatabase.FixLanguage = false
		Me.dfDatabase.Format = ""
		Me.dfDatabase.HelpKeyword = Nothing
		Me.dfDatabase.HelpNamespace = Nothing
		Me.dfDatabase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.dfDatabase.HelpString = Nothing
		Me.dfDatabase.Location = New System.Drawing.Point(557, 22)
		Me.dfDatabase.Mark = false
		Me.dfDatabase.Mask = ""
		Me.dfDatabase.MaxValue = 0R
		Me.dfDatabase.MinValue = 0R
		Me.dfDatabase.Name = "dfDatabase"
		Me.dfDatabase.OldName = ""
		Me.dfDatabase.PrimaryKey = false
		Me.dfDatabase.PrimaryKeyIndex = 0
		Me.dfDatabase.ReadOnly = true
		Me.dfDatabase.ReadOnlyField = true
		Me.dfDatabase.ReducedEditable = false
		Me.dfDatabase.ShowHelp = false
		Me.dfDatabase.Size = New System.Drawing.Size(277, 20)
		Me.dfDatabase.SubMask = ""
		Me.dfDatabase.TabIndex = 3
		Me.dfDatabase.TabStop = false
		Me.dfDatabase.TextOnlyEditable = false
		Me.dfDatabase.ToolTipText = ""
		Me.dfDatabase.Valence = 0
		Me.dfDatabase.Value = ""
		Me.lbDatabaseType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbDatabaseType.Editable = false
		Me.lbDatabaseType.FitToGrid = false
		Me.lbDatabaseType.FitToGridSize = New System.Drawing.Point(10, 23)
		Me.lbDatabaseType.FixLanguage = false
		Me.lbDatabaseType.Glass = false
		Me.lbDatabaseType.Heading = false
		Me.lbDatabaseType.HelpKeyword = Nothing
		Me.lbDatabaseType.HelpNamespace = Nothing
		Me.lbDatabaseType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbDatabaseType.HelpString = Nothing
		Me.lbDatabaseType.Location = New System.Drawing.Point(6, 25)
		Me.lbDatabaseType.Mark = false
		Me.lbDatabaseType.Name = "lbDatabaseType"
		Me.lbDatabaseType.ReducedEditable = false
		Me.lbDatabaseType.ShowHelp = false
		Me.lbDatabaseType.Size = New System.Drawing.Size(121, 16)
		Me.lbDatabaseType.TabIndex = 0
		Me.lbDatabaseType.Text = "Datenbanksystem"
		Me.lbDatabaseType.TextOnlyEditable = false
		Me.dtTimer2.Enabled = true
		Me.dtTimer2.Interval = 10000
		Me.msMain.ImageScalingSize = New System.Drawing.Size(18, 18)
		Me.msMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuExtras, Me.mnuHelp})
		Me.msMain.Location = New System.Drawing.Point(0, 0)
		Me.msMain.Name = "msMain"
		Me.msMain.Size = New System.Drawing.Size(860, 24)
		Me.msMain.TabIndex = 0
		Me.msMain.Text = "MenuStrip1"
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClose})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Size = New System.Drawing.Size(46, 20)
		Me.mnuFile.Text = "&Datei"
		Me.mnuClose.Image = CType(resources.GetObject("mnuClose.Image"),System.Drawing.Image)
		Me.mnuClose.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
		Me.mnuClose.Name = "mnuClose"
		Me.mnuClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4),System.Windows.Forms.Keys)
		Me.mnuClose.Size = New System.Drawing.Size(162, 22)
		Me.mnuClose.Text = "&Beenden"
		Me.mnuExtras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScreenshot, Me.mnuTextExport})
		Me.mnuExtras.Name = "mnuExtras"
		Me.mnuExtras.Size = New System.Drawing.Size(50, 20)
		Me.mnuExtras.Text = "&Extras"
		Me.mnuScreenshot.Name = "mnuScreenshot"
		Me.mnuScreenshot.ShortcutKeys = System.Windows.Forms.Keys.F12
		Me.mnuScreenshot.Size = New System.Drawing.Size(204, 22)
		Me.mnuScreenshot.Text = "&Screenshot erstellen"
		Me.mnuTextExport.Name = "mnuTextExport"
		Me.mnuTextExport.Size = New System.Drawing.Size(204, 22)
		Me.mnuTextExport.Text = "&Textdatei erstellen"
		Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout})
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
		Me.mnuHelp.Text = "&Hilfe"
		Me.mnuAbout.Image = CType(resources.GetObject("mnuAbout.Image"),System.Drawing.Image)
		Me.mnuAbout.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
		Me.mnuAbout.Name = "mnuAbout"
		Me.mnuAbout.Size = New System.Drawing.Size(99, 22)
		Me.mnuAbout.Text = "Über"
		Me.dtTimer3.Enabled = true
		Me.dtTimer3.Interval = 4000
		Me.dtTimerStart.Enabled = true
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(860, 597)
		Me.Controls.Add(Me.tbMain)
		Me.Controls.Add(Me.frEnergy)
		Me.Controls.Add(Me.msMain)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.MainMenuStrip = Me.msMain
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "Systeminfo"
		Me.Text = "Systeminformation"
		Me.frSysteminfo.ResumeLayout(false)
		Me.frSysteminfo.PerformLayout
		Me.frNetwork.ResumeLayout(false)
		Me.frNetwork.PerformLayout
		Me.frEnergy.ResumeLayout(false)
		Me.frEnergy.PerformLayout
		Me.tbMain.ResumeLayout(false)
		Me.tpGenerally.ResumeLayout(false)
		Me.frMyProgram.ResumeLayout(false)
		Me.frMyProgram.PerformLayout
		Me.frFrameworks.ResumeLayout(false)
		Me.frFrameworks.PerformLayout
		Me.frPrograms.ResumeLayout(false)
		Me.frPrograms.PerformLayout
		Me.tpHardware.ResumeLayout(false)
		Me.frHardware.ResumeLayout(false)
		Me.frHardware.PerformLayout
		Me.frPorts.ResumeLayout(false)
		Me.frPorts.PerformLayout
		Me.frCpu.ResumeLayout(false)
		Me.frCpu.PerformLayout
		Me.tpGraphic.ResumeLayout(false)
		Me.frMonitor.ResumeLayout(false)
		Me.frMonitor.PerformLayout
		Me.frGpu.ResumeLayout(false)
		Me.frGpu.PerformLayout
		Me.tpInternet.ResumeLayout(false)
		Me.frNetworkInterface.ResumeLayout(false)
		Me.frNetworkInterface.PerformLayout
		Me.frNetworkTcp6.ResumeLayout(false)
		Me.frNetworkTcp6.PerformLayout
		Me.frNetworkTcp4.ResumeLayout(false)
		Me.frNetworkTcp4.PerformLayout
		Me.frInternet.ResumeLayout(false)
		Me.frInternet.PerformLayout
		Me.tpPrinter.ResumeLayout(false)
		Me.frPrinterPaperSetting.ResumeLayout(false)
		Me.frPrinterPaperSetting.PerformLayout
		Me.panPrinterSettingsColor.ResumeLayout(false)
		Me.panPrinterSettingsColor.PerformLayout
		Me.panPrinterSettingsDublex.ResumeLayout(false)
		Me.panPrinterSettingsDublex.PerformLayout
		Me.frPrinterSettingsPaper.ResumeLayout(false)
		Me.frPrinterSettingsPaper.PerformLayout
		Me.frPrinterSettingsMargins.ResumeLayout(false)
		Me.frPrinterSettingsMargins.PerformLayout
		Me.frPrinterSettingsLandscape.ResumeLayout(false)
		Me.frPrinterSettingsLandscape.PerformLayout
		Me.frPrintOptions.ResumeLayout(false)
		Me.frPrintOptions.PerformLayout
		Me.panPrinterColor.ResumeLayout(false)
		Me.panPrinterColor.PerformLayout
		Me.panPrinterDublex.ResumeLayout(false)
		Me.panPrinterDublex.PerformLayout
		Me.frPrinterStat.ResumeLayout(false)
		Me.frPrinterStat.PerformLayout
		Me.frPrinter.ResumeLayout(false)
		Me.frPrinter.PerformLayout
		Me.tpCulture.ResumeLayout(false)
		Me.frCalendar.ResumeLayout(false)
		Me.frCalendar.PerformLayout
		Me.frCulture.ResumeLayout(false)
		Me.frCulture.PerformLayout
		Me.tpDatabase.ResumeLayout(false)
		Me.frDatabaseUser.ResumeLayout(false)
		Me.frDatabaseUser.PerformLayout
		Me.frDatabase.ResumeLayout(false)
		Me.frActualDatabase.ResumeLayout(false)
		Me.frActualDatabase.PerformLayout
		Me.msMain.ResumeLayout(false)
		Me.msMain.PerformLayout
		Me.ResumeLayout(false)
		Me.PerformLayout

End Sub

End Class
