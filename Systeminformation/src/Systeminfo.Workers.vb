' Rebinds the form's network-interface performance counters when the user picks an adapter, and
' runs three background workers. The bgwDatabase pair collects ODBC DSNs and a list of database
' providers on a worker thread, then binds both lists to combo boxes on completion. The bgwUpdate
' worker gathers firewall state, an optional drive list and battery/power details into a tUpdate
' result. Its e.Argument decides whether drives are enumerated. bgwCulture does no work, and its
' completion only calls InitCulture with an empty string.
Imports System.IO

Partial Public Class Systeminfo
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Runs on every selection change. Empty adapter text is skipped, so the counters stay bound to
  ''' the previously chosen instance. Each of the eleven counters uses the adapter text as the
  ''' instance name of the "Network Interface" category.
  ''' </summary>
  Private Sub coNetworkAdapter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coNetworkAdapter.SelectedIndexChanged
    If coNetworkAdapter.Text <> "" Then
      Call InitPerformanceCounter(pcNetworkReceivedBytes, "Network Interface", "Bytes Received/sec", coNetworkAdapter.Text)
      Call InitPerformanceCounter(pcNetworkSentBytes, "Network Interface", "Bytes Sent/sec", coNetworkAdapter.Text)
      Call InitPerformanceCounter(pcCurrentBandwidth, "Network Interface", "Current Bandwidth", coNetworkAdapter.Text)
      Call InitPerformanceCounter(pcDataSent, "Network Interface", "Bytes Sent", coNetworkAdapter.Text)
      Call InitPerformanceCounter(pcDataRecived, "Network Interface", "Bytes Received", coNetworkAdapter.Text)
      Call InitPerformanceCounter(pcNetworkAdapterSent, "Network Interface", "Packets Sent/sec", coNetworkAdapter.Text)
      Call InitPerformanceCounter(pcNetworkAdapterReceived, "Network Interface", "Packets Received/sec", coNetworkAdapter.Text)
      Call InitPerformanceCounter(pcNetworkAdapterSentError, "Network Interface", "Packets Outbound Errors", coNetworkAdapter.Text)
      Call InitPerformanceCounter(pcNetworkAdapterReceivedError, "Network Interface", "Packets Received Errors", coNetworkAdapter.Text)
      Call InitPerformanceCounter(pcNetworkAdapterSentDiscarded, "Network Interface", "Packets Outbound Discarded", coNetworkAdapter.Text)
      Call InitPerformanceCounter(pcNetworkAdapterReceivedDiscarded, "Network Interface", "Packets Received Discarded", coNetworkAdapter.Text)
      ' Maxima and error tallies are zeroed after the counters switch instance, so every tally
      ' starts fresh for the newly selected adapter.
      nDataSentMax = 0
      nDataRecivedMax = 0
      nDataSentMax2 = 0
      nDataRecivedMax2 = 0
      nSendErrorCount = 0
      nReceivedErrorCount = 0
    End If
  End Sub

  ''' <summary>
  ''' Runs on the worker thread and touches no controls. Everything goes back through e.Result as a
  ''' tDatabase for the completion handler to bind.
  ''' </summary>
  Private Sub bgwDatabase_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwDatabase.DoWork
    Dim data As New tDatabase
    '-----------------------------------------------------------
    data.lstDSN = New List(Of String)
    ' The DSN loop sits outside the Try, so an exception from GetODBC becomes e.Error, and the
    ' completion handler then binds nothing.
    For Each sString As String In GetODBC()
      data.lstDSN.Add(sString)
    Next
    '-----------------------------------------------------------
    data.lstDatabase = New List(Of String)
    ' The empty Catch stops adding providers at the first failure. Entries already added are kept
    ' and still returned.
    Try
      Dim fvi As FileVersionInfo
      ' This entry is always first and carries the runtime version from Environment.Version, not a
      ' file version.
      data.lstDatabase.Add("SQL Server " & Environment.Version.ToString)

      ' The plain Oracle entry appears only when the runtime's major version is below 4.
      If Environment.Version.Major < 4 Then
        data.lstDatabase.Add("Oracle " & Environment.Version.ToString)
        '-----------------------------------------------------------
      End If
      ' Each provider block follows one pattern: if the DLL exists in the base directory, the
      ' label is the provider name, then the Is64BitDll text, then the file's FileVersion. Nothing
      ' is inserted between those parts except what Is64BitDll returns.
      If ExistFile(GetBaseDirectory() & "\Oracle.DataAccess.dll") Then
        fvi = FileVersionInfo.GetVersionInfo(GetBaseDirectory() & "\Oracle.DataAccess.dll")
        data.lstDatabase.Add("Oracle Native " & Is64BitDll(GetBaseDirectory() & "\Oracle.DataAccess.dll") & fvi.FileVersion.ToString)
      End If
      '-----------------------------------------------------------
      If ExistFile(GetBaseDirectory() & "\Npgsql.dll") Then
        fvi = FileVersionInfo.GetVersionInfo(GetBaseDirectory() & "\Npgsql.dll")
        data.lstDatabase.Add("PostgreSQL " & Is64BitDll(GetBaseDirectory() & "\Npgsql.dll") & fvi.FileVersion.ToString)
      End If
      '-----------------------------------------------------------
      If ExistFile(GetBaseDirectory() & "\MySql.Data.dll") Then
        fvi = FileVersionInfo.GetVersionInfo(GetBaseDirectory() & "\MySql.Data.dll")
        data.lstDatabase.Add("MySQL " & Is64BitDll(GetBaseDirectory() & "\MySql.Data.dll") & fvi.FileVersion.ToString)
      End If
      '-----------------------------------------------------------
      If ExistFile(GetBaseDirectory() & "\IBM.Data.DB2.dll") Then
        fvi = FileVersionInfo.GetVersionInfo(GetBaseDirectory() & "\IBM.Data.DB2.dll")
        data.lstDatabase.Add("DB2 " & Is64BitDll(GetBaseDirectory() & "\IBM.Data.DB2.dll") & fvi.FileVersion.ToString)
      End If
      '-----------------------------------------------------------
      If ExistFile(GetBaseDirectory() & "\System.Data.SQLite.DLL") Then
        fvi = FileVersionInfo.GetVersionInfo(GetBaseDirectory() & "\System.Data.SQLite.DLL")
        data.lstDatabase.Add("SQLite " & Is64BitDll(GetBaseDirectory() & "\System.Data.SQLite.DLL") & fvi.FileVersion.ToString)
      End If
      ' A second SQLite copy in the SQLite64 subfolder is checked on its own, so two SQLite
      ' entries can appear.
      If ExistFile(Path.Combine(GetBaseDirectory(), Path.Combine("SQLite64", "System.Data.SQLite.DLL"))) Then
        fvi = FileVersionInfo.GetVersionInfo(Path.Combine(GetBaseDirectory(), Path.Combine("SQLite64", "System.Data.SQLite.DLL")))
        data.lstDatabase.Add("SQLite " & Is64BitDll(Path.Combine(GetBaseDirectory(), Path.Combine("SQLite64", "System.Data.SQLite.DLL"))) & fvi.FileVersion.ToString)
      End If
      '-----------------------------------------------------------
      If ExistFile(GetBaseDirectory() & "\System.Data.SqlServerCe.dll") Then
        fvi = FileVersionInfo.GetVersionInfo(GetBaseDirectory() & "\System.Data.SqlServerCe.dll")
        data.lstDatabase.Add("SQL Server CE " & Is64BitDll(GetBaseDirectory() & "\System.Data.SqlServerCe.dll") & fvi.FileVersion.ToString)
      End If
      ' Each numbered SQL Server CE file adds its own entry under the same "SQL Server CE" prefix.
      ' Only the version text tells these entries apart.
      If ExistFile(GetBaseDirectory() & "\System.Data.SqlServerCe 2.0.dll") Then
        fvi = FileVersionInfo.GetVersionInfo(GetBaseDirectory() & "\System.Data.SqlServerCe 2.0.dll")
        data.lstDatabase.Add("SQL Server CE " & Is64BitDll(GetBaseDirectory() & "\System.Data.SqlServerCe 2.0.dll") & fvi.FileVersion.ToString)
      End If
      If ExistFile(GetBaseDirectory() & "\System.Data.SqlServerCe 3.0.dll") Then
        fvi = FileVersionInfo.GetVersionInfo(GetBaseDirectory() & "\System.Data.SqlServerCe 3.0.dll")
        data.lstDatabase.Add("SQL Server CE " & Is64BitDll(GetBaseDirectory() & "\System.Data.SqlServerCe 3.0.dll") & fvi.FileVersion.ToString)
      End If
      If ExistFile(GetBaseDirectory() & "\System.Data.SqlServerCe 3.5.dll") Then
        fvi = FileVersionInfo.GetVersionInfo(GetBaseDirectory() & "\System.Data.SqlServerCe 3.5.dll")
        data.lstDatabase.Add("SQL Server CE " & Is64BitDll(GetBaseDirectory() & "\System.Data.SqlServerCe 3.5.dll") & fvi.FileVersion.ToString)
      End If
      '-----------------------------------------------------------
      If ExistFile(GetBaseDirectory() & "\FirebirdSql.Data.FirebirdClient.dll") Then
        fvi = FileVersionInfo.GetVersionInfo(GetBaseDirectory() & "\FirebirdSql.Data.FirebirdClient.dll")
        data.lstDatabase.Add("Firebird " & Is64BitDll(GetBaseDirectory() & "\FirebirdSql.Data.FirebirdClient.dll") & fvi.FileVersion.ToString)
      End If
      '-----------------------------------------------------------
      If ExistFile(GetBaseDirectory() & "\VistaDB.NET20.dll") Then
        fvi = FileVersionInfo.GetVersionInfo(GetBaseDirectory() & "\VistaDB.NET20.dll")
        data.lstDatabase.Add("Vista DB " & Is64BitDll(GetBaseDirectory() & "\VistaDB.NET20.dll") & fvi.FileVersion.ToString)
      End If
      '-----------------------------------------------------------
      If ExistFile(GetBaseDirectory() & "\Microsoft.AnalysisServices.AdomdClient.dll") Then
        fvi = FileVersionInfo.GetVersionInfo(GetBaseDirectory() & "\Microsoft.AnalysisServices.AdomdClient.dll")
        data.lstDatabase.Add("ADOMD " & Is64BitDll(GetBaseDirectory() & "\Microsoft.AnalysisServices.AdomdClient.dll") & fvi.FileVersion.ToString)
      End If
      '-----------------------------------------------------------
      If IsVFPOLEDB() Then
        data.lstDatabase.Add("FoxPro " & Environment.Version.ToString)
      End If
      '-----------------------------------------------------------
      If IsMSOLAP() Then
        data.lstDatabase.Add("MSOLAP " & Environment.Version.ToString)
      End If
      '-----------------------------------------------------------
      Dim lstOLEDB As List(Of String) = GetOLEDBList()
      For Each osString As String In lstOLEDB
        data.lstDatabase.Add(osString)
      Next
    Catch
    End Try
    '-----------------------------------------------------------
    e.Result = data
  End Sub

  ''' <summary>
  ''' Runs on the UI thread. When DoWork raised an error, neither combo box is bound.
  ''' </summary>
  Private Sub bgwDatabase_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwDatabase.RunWorkerCompleted
    If e.Error IsNot Nothing Then Exit Sub
    Dim data As tDatabase = e.Result
    '-----------------------------------------------------------
    coDSN.DataSource = data.lstDSN
    Try
      ' Items(0) throws when the list is empty (for example, no DSNs are configured). The Catch
      ' leaves the combo text unchanged.
      coDSN.Text = coDSN.Items(0).ToString
    Catch
    End Try
    coDatabase.DataSource = data.lstDatabase
    Try
      coDatabase.Text = coDatabase.Items(0).ToString
    Catch
    End Try
  End Sub

  Private Sub bgwCulture_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwCulture.DoWork
    ' Keine Verwendung mehr.
  End Sub

  ''' <summary>
  ''' Because DoWork is empty, completion only triggers InitCulture with an empty string on the UI
  ''' thread.
  ''' </summary>
  Private Sub bgwCulture_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwCulture.RunWorkerCompleted
    Call InitCulture("")
  End Sub

  ''' <summary>
  ''' e.Argument is converted with CBool. True fills data.lstDrives; false leaves lstDrives
  ''' unassigned here, so the consumer must handle that.
  ''' </summary>
  Private Sub bgwUpdate_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwUpdate.DoWork
    '-----------------------------------------------------------
    Dim data As New tUpdate
    '-----------------------------------------------------------
    Dim binitDrive As Boolean = CBool(e.Argument)
    '-----------------------------------------------------------
    Try
      ' Firewall
      '==========================================
      ' An und Aus anzeigen
      Try
        ' Windows 7
        If Environment.OSVersion.Version.Major >= 6 Then
          ' On major version 6 and later, the three profile states are appended in order, and each
          ' part keeps a trailing space, e.g. "Domain: an Private: aus Public: an ". If a later
          ' check throws, only the parts already built remain.
          If WindowsFirewallStateDomain() Then
            data.sFirewall = "Domain: an "
          Else
            data.sFirewall = "Domain: aus "
          End If
          If WindowsFirewallStatePrivate() Then
            data.sFirewall &= "Private: an "
          Else
            data.sFirewall &= "Private: aus "
          End If
          If WindowsFirewallStatePublic() Then
            data.sFirewall &= "Public: an "
          Else
            data.sFirewall &= "Public: aus "
          End If
          '------------------------------------------
        Else
          ' Windows XP
          If WindowsFirewallState() Then
            data.sFirewall = "an"
          Else
            data.sFirewall = "aus"
          End If
        End If
      Catch
      End Try
      '==========================================
      If binitDrive Then
        binitDrive = False
        data.lstDrives = New List(Of String)
        '==========================================

        For Each dp As tDiskDriveParam In GetDiskDriveParam()
          ' CULng throws on non-numeric or negative size text. Such a drive is skipped and the
          ' remaining drives are still listed.
          Try
            ' The same byte count is formatted twice, by DiskSizeI and by DiskSize, giving "Model
            ' X (Y)".
            Dim sText As String = dp.sModel & "   " & DiskSizeI(CULng(dp.sMaxMediaSize))
            sText &= " (" & DiskSize(CULng(dp.sMaxMediaSize)) & ")"

            data.lstDrives.Add(sText)
          Catch
          End Try
        Next
      End If

      Try
        ' BatteryLifePercent is a fraction from 0 to 1, scaled to a whole percent. For example,
        ' 0.42 gives 42. No battery, or any failure, gives 0.
        If Not System.Windows.Forms.SystemInformation.PowerStatus.BatteryChargeStatus = BatteryChargeStatus.NoSystemBattery Then
          data.nStat = Convert.ToInt32(System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifePercent * 100)
        Else
          data.nStat = 0
        End If
      Catch
        data.nStat = 0
      End Try
      Try
        ' Stores the enum name as text. If reading it fails, the field becomes an empty string.
        data.sPowerLineStatus = System.Windows.Forms.SystemInformation.PowerStatus.PowerLineStatus.ToString
      Catch
        data.sPowerLineStatus = ""
      End Try

      Try
        ' The value is in seconds, and -1 means unknown. The unknown text sets the align flag to
        ' True. Otherwise CInt rounds the minutes to nearest even, e.g. 5430 s gives 90.5, which
        ' becomes 90.
        If System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifeRemaining = -1 Then
          data.sBatteryLifeRemaining = "unbekannt"
          data.bBatteryLifeRemainingTextAlign = True
        Else
          Dim nMin As Integer = CInt(System.Windows.Forms.SystemInformation.PowerStatus.BatteryLifeRemaining / 60)
          data.sBatteryLifeRemaining = nMin.ToString
          data.bBatteryLifeRemainingTextAlign = False
        End If
      Catch
      End Try

      Try
        ' On failure the field keeps its default value.
        data.sBatteryChargeStatus = System.Windows.Forms.SystemInformation.PowerStatus.BatteryChargeStatus.ToString
      Catch
      End Try

      Try
        ' -1 means the full lifetime is unknown. Otherwise the value in seconds is stored as
        ' minutes.
        If System.Windows.Forms.SystemInformation.PowerStatus.BatteryFullLifetime = -1 Then
          data.sBatteryFullLifetime = "unbekannt"
          data.bBatteryFullLifetimeTextAlign = True
        Else
          ' The same halves-to-even rounding applies here. For example, 7200 s gives 120, and 3630
          ' s gives 60.5, which becomes 60.
          Dim nMin As Integer = CInt(System.Windows.Forms.SystemInformation.PowerStatus.BatteryFullLifetime / 60)
          data.sBatteryFullLifetime = nMin.ToString
          data.bBatteryFullLifetimeTextAlign = False
        End If
      Catch
      End Try

    Catch
    End Try
    '-----------------------------------------------------------
    e.Result = data
  End Sub

End Class
