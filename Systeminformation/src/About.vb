' About window that shows product, version, build-year, OS, runtime and license details, and
' either closes itself after five seconds or waits for the OK button. The constructors only store
' options (timer, button, version type, license text), and the Load handler reads them to fill the
' labels and pick the close mode. Dragging with the left mouse button over the form or its labels
' moves the window, and OnPaint draws a raised border over the client area.
Imports Controls1
Imports Microsoft.Win32
Imports System.IO
Public Class About

	Const CS_DROPSHADOW As Int32 = &H20000
	Private oPos As Point
	Private bTimerEvent As Boolean
	Private sLicense As String
	''' <summary>
	''' Field initializers run before this body, so bButton stays True in every constructor that
	''' takes no bButton argument.
	''' </summary>
	Sub New(ByVal bTimer As Boolean, Optional ByVal nVersionType As Integer = 0)
		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()
		bTimerEvent = bTimer
		Me.nVersionType = nVersionType
		sLicense = ""

		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

	End Sub
	Sub New(ByVal bTimer As Boolean, ByVal bButton As Boolean, Optional ByVal nVersionType As Integer = 0)
		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()
		bTimerEvent = bTimer
		Me.nVersionType = nVersionType
		sLicense = ""
		Me.bButton = bButton
		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

	End Sub
	Sub New(ByRef sLicenseString As String, ByVal bTimer As Boolean, Optional ByVal nVersionType As Integer = 0)
		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()
		bTimerEvent = bTimer
		Me.nVersionType = nVersionType
		sLicense = sLicenseString
		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

	End Sub
	Sub New(ByRef sLicenseString As String, Optional ByVal nVersionType As Integer = 0)
		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()
		bTimerEvent = True
		Me.nVersionType = nVersionType
		sLicense = sLicenseString
		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

	End Sub
	Sub New(ByVal bTimer As Boolean, ByVal bButton As Boolean,
	 ByRef sLicenseString As String, Optional ByVal nVersionType As Integer = 0)
		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()
		bTimerEvent = bTimer
		Me.nVersionType = nVersionType
		sLicense = sLicenseString
		Me.bButton = bButton
		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

	End Sub
	''' <summary>
	''' Uses the auto-close timer, version type 0 and an empty license line.
	''' </summary>
	Sub New()
		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()
		bTimerEvent = True
		sLicense = ""

		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

	End Sub

	Dim nVersionType As Integer = 0
	Dim bButton As Boolean = True

	Protected Overrides ReadOnly Property CreateParams As CreateParams
		Get
			Dim CP As CreateParams = MyBase.CreateParams
			' Adds the drop-shadow class style to the window class so the form is drawn with a
			' shadow.
			CP.ClassStyle = CP.ClassStyle Or CS_DROPSHADOW
			Return CP
		End Get
	End Property

	''' <summary>
	''' Handles MouseMove, not MouseDown: oPos is refreshed on every move, so each event shifts the
	''' form by the cursor delta since the previous event, e.g. cursor from (100,50) to (104,47)
	''' moves the form by (+4,-3).
	''' </summary>
	Private Sub About_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, frInfo.MouseMove,
		imgIconUpperLeft.MouseMove,
		lbAppName.MouseMove, lbCompanyName.MouseMove, lbAddress.MouseMove,
		lbLine1.MouseMove, lbLine2.MouseMove, lbVersion.MouseMove,
		lbOS.MouseMove, lbCopyright.MouseMove, lbLicense.MouseMove, lbNetVersion.MouseMove
		If e.Button = MouseButtons.Left Then
			Dim p As New Point(Me.Location.X + MousePosition.X - oPos.X, Me.Location.Y + MousePosition.Y - oPos.Y)
			Me.Location = p
		End If
		oPos = MousePosition
	End Sub

	Private Sub Login_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		lbAppName.Font = New Font("Microsoft Sans Serif", 18.0!,
		  FontStyle.Bold)
		lbCompanyName.Font = New Font("Microsoft Sans Serif", 18.0!,
		  FontStyle.Bold Or FontStyle.Italic)
		' Marks the first 31 characters of the label text as the link, with the target kept in
		' LinkData for lbLink_LinkClicked.
		lbLink.Links.Add(0, 31, "www.max-mustermann-gmbh.example")
		lbLink.Text = "www.max-mustermann-gmbh.example"
		Dim sLn() As String

		Dim sVersion As String = ""
		' Maps the type to a suffix: 0 none, 1 Alpha, 2 Beta, 3 and up a release candidate
		' numbered from 1, e.g. 5 gives RC3.
		Select Case nVersionType
			Case 0
				sVersion = ""
			Case 1
				sVersion = "Alpha"
			Case 2
				sVersion = "Beta"
			Case Else
				sVersion = "RC" & (nVersionType - 2).ToString
		End Select

		sLn = Application.ProductVersion.Split("."c)
		Dim dt As DateTime = New Date(2000, 1, 1, 0, 0, 0)

		If Application.ProductVersion.Split("."c)(2) > 0 Then

			dt = dt.AddDays(Application.ProductVersion.Split("."c)(2))
			dt = dt.AddSeconds(Application.ProductVersion.Split("."c)(3) * 2)

		Else
			dt = File.GetCreationTime(Me.GetType().Assembly.Location)
		End If
		lbAppName.Text = Application.ProductName
		lbVersion.Text = Convert.ToChar(86) & Convert.ToChar(101) & Convert.ToChar(114) & Convert.ToChar(115) &
		  Convert.ToChar(105) & Convert.ToChar(111) & Convert.ToChar(110) & Convert.ToChar(32) & sLn(0) &
		  Convert.ToChar(46) &
		  sLn(1) & Convert.ToChar(32) & Convert.ToChar(82) &
		  Convert.ToChar(101) & Convert.ToChar(108) & Convert.ToChar(101) & Convert.ToChar(97) & Convert.ToChar(115) &
		  Convert.ToChar(101) & Convert.ToChar(32) & sLn(2) & Convert.ToChar(46) & sLn(3) & " " & sVersion

		lbCompanyName.Text = "Max Mustermann GmbH"

		lbAddress.Text = "Musterstr. 1; 12345 Musterstadt"
		lbLine1.Text = TextLine(350)
		lbLine2.Text = TextLine(350)
		lbOS.Text = Functions.GetOperationSystem() + " Release "
		Dim sVersionRel As String = ""
		Try
			' Registry.GetValue returns "" when the value is absent but Nothing when the key is
			' absent, so ToString then throws and the Catch builds the label without a release id.
			sVersionRel = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ReleaseId", "").ToString

			If (sVersionRel <> "") Then
				lbOS.Text += sVersionRel
				lbOS.Text += " (" + Functions.GetOperationSystemVersion()
				lbOS.Text += ") " + Environment.OSVersion.ServicePack
			Else
				lbOS.Text += Functions.GetOperationSystemVersion()
				lbOS.Text += " " + Environment.OSVersion.ServicePack
			End If
		Catch
			lbOS.Text += Functions.GetOperationSystemVersion()
			lbOS.Text += " " + Environment.OSVersion.ServicePack
		End Try
		lbLicense.Text = sLicense
		If Functions.IsMono() Then
			lbNetVersion.Text = Functions.GetMonoRuntimeVersion()
		ElseIf Functions.IsCoreFramework() Then
			' From major version 5 the runtime is labelled plainly, below that as Core.
			If Environment.Version.Major >= 5 Then
				lbNetVersion.Text = ".NET " + Environment.Version.ToString()
			Else
				lbNetVersion.Text = ".NET Core " + Environment.Version.ToString()
			End If

		Else
			lbNetVersion.Text = ".NET Framework " + Environment.Version.ToString()

		End If
		lbCopyright.Text = Convert.ToChar(169) & dt.Year & " " & "Max Mustermann"

		' In timer mode the OK button is hidden and the form shrinks by 30 pixels to drop its row,
		' then closes after 5000 ms via timerClose_Tick; otherwise the button is shown or hidden
		' per bButton.
		If bTimerEvent Then
			pbOk.Visible = False
			Me.Height -= 30
			Me.Refresh()
			timerClose.Interval = 5000
			timerClose.Enabled = True
			timerClose.Start()
		Else
			If bButton = True Then
				pbOk.Visible = True
			Else
				Me.Height -= 30
				Me.Refresh()
				pbOk.Visible = False
			End If
			timerClose.Enabled = False

		End If

	End Sub
	''' <summary>
	''' Paints light lines along the top and left edges and two darker shades along the bottom and
	''' right, giving a raised frame.
	''' </summary>
	Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

		Dim oGrafics As Graphics = Me.CreateGraphics()
		Dim penNr As New Pen(SystemColors.ControlLightLight)
		oGrafics.DrawLine(penNr, 1, 1, Me.Width, 1)
		oGrafics.DrawLine(penNr, 1, 1, 1, Me.Height - 2)
		penNr.Dispose()
		penNr = New Pen(SystemColors.ControlDark)
		oGrafics.DrawLine(penNr, 1, Me.Height - 2, Me.Width - 1, Me.Height - 2)
		oGrafics.DrawLine(penNr, Me.Width - 2, 1, Me.Width - 2, Me.Height - 2)
		penNr.Dispose()
		penNr = New Pen(SystemColors.ControlDarkDark)
		oGrafics.DrawLine(penNr, 0, Me.Height - 1, Me.Width, Me.Height - 1)
		oGrafics.DrawLine(penNr, Me.Width - 1, 0, Me.Width - 1, Me.Height - 1)
		penNr.Dispose()
		oGrafics.Dispose()

	End Sub
	''' <summary>
	''' Builds a string of nLength copies of one character by repeated concatenation; 0 or less
	''' yields "".
	''' </summary>
	Public Function TextLine(ByVal nLength As Integer) As String
		Dim sText As String = ""
		For i As Integer = 1 To nLength
			sText &= Convert.ToChar(95)
		Next
		Return sText
	End Function

	Private Sub timerClose_Tick(sender As Object, e As EventArgs) Handles timerClose.Tick
		Me.Close()
	End Sub

	Private Sub pbOk_Click(sender As Object, e As EventArgs) Handles pbOk.Click
		Me.Close()
	End Sub

	Private Sub lbLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbLink.LinkClicked

		' Shell execution lets the system's default handler open the link target.
		Using openTicket As New Process
			openTicket.StartInfo.UseShellExecute = True
			openTicket.StartInfo.FileName = e.Link.LinkData.ToString
			openTicket.Start()
		End Using
	End Sub
End Class
