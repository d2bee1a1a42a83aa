Imports System.Drawing.Printing

Public Class PrintFunctions

    ''' <summary>
    ''' The settings of the installed printer of that name, or Nothing when there is none (an
    ''' empty name included, which does not fall back to the default printer).
    ''' </summary>
    Public Shared Function GetPrinterSetting(ByVal sPrinterName As String) As PrinterSettings
        For Each sName As String In PrinterSettings.InstalledPrinters
            If sName = sPrinterName Then
                Dim oSettings As New PrinterSettings()
                oSettings.PrinterName = sPrinterName
                Return oSettings
            End If
        Next

        Return Nothing
    End Function

End Class
