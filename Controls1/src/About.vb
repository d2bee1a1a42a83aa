Imports Microsoft.Win32

Public Class About

    Private Const CS_DROPSHADOW As Integer = &H20000
    Private bTimerEvent As Boolean
    Private sLicense As String
    Private nVersionType As Int32 = 0
    Private bButton As Boolean = True
    Private oPos As Point

#Region "CreateParams"
    ''' <summary>
    ''' Adds the CS_DROPSHADOW class style to whatever the base form requests, so the window class
    ''' is registered with a drop shadow in addition to its normal styles.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' add the drop shadow flag for automatically drawing
            ' a drop shadow around the form
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or CS_DROPSHADOW
            Return cp
        End Get
    End Property

#End Region


    ''' <summary>
    ''' All constructors follow one pattern: run InitializeComponent, then set the auto-close flag,
    ''' the version type, the license text and sometimes bButton. Overloads without a bTimer
    ''' argument default to auto-close, those without a license string show an empty license line,
    ''' and those without bButton keep it True. The nStyle argument is accepted but not stored.
    ''' </summary>
    Public Sub New(ByVal bTimer As Boolean, Optional nVersionType As Int32 = 0)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bTimerEvent = bTimer
        Me.nVersionType = nVersionType
        sLicense = ""
    End Sub
    Public Sub New(ByVal nStyle As Int32, ByVal bTimer As Boolean, Optional nVersionType As Int32 = 0)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bTimerEvent = bTimer
        Me.nVersionType = nVersionType
        sLicense = ""
    End Sub

    Public Sub New(ByVal bTimer As Boolean, bButton As Boolean, Optional nVersionType As Int32 = 0)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bTimerEvent = bTimer
        Me.nVersionType = nVersionType
        sLicense = ""
        Me.bButton = bButton
    End Sub
    Public Sub New(ByVal nStyle As Int32, ByVal bTimer As Boolean, bButton As Boolean, Optional nVersionType As Int32 = 0)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bTimerEvent = bTimer
        Me.nVersionType = nVersionType
        sLicense = ""
        Me.bButton = bButton
    End Sub

    Public Sub New(ByRef sLicenseString As String, ByVal bTimer As Boolean, Optional nVersionType As Int32 = 0)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bTimerEvent = bTimer
        Me.nVersionType = nVersionType
        sLicense = sLicenseString

    End Sub
    Public Sub New(ByVal nStyle As Int32, ByRef sLicenseString As String, ByVal bTimer As Boolean, Optional nVersionType As Int32 = 0)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bTimerEvent = bTimer
        Me.nVersionType = nVersionType
        sLicense = sLicenseString

    End Sub
    ''' <summary>
    ''' Auto-close is forced on here, so the dialog shows no OK button and closes itself after five
    ''' seconds.
    ''' </summary>
    Public Sub New(ByRef sLicenseString As String, Optional nVersionType As Int32 = 0)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bTimerEvent = True
        Me.nVersionType = nVersionType
        sLicense = sLicenseString

    End Sub
    Public Sub New(ByVal nStyle As Int32, ByRef sLicenseString As String, Optional nVersionType As Int32 = 0)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bTimerEvent = True
        Me.nVersionType = nVersionType
        sLicense = sLicenseString

    End Sub

    Public Sub New(ByVal bTimer As Boolean, bButton As Boolean, ByRef sLicenseString As String, Optional nVersionType As Int32 = 0)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bTimerEvent = bTimer
        Me.nVersionType = nVersionType
        sLicense = sLicenseString
        Me.bButton = bButton

    End Sub
    Public Sub New(ByVal nStyle As Int32, ByVal bTimer As Boolean, bButton As Boolean, ByRef sLicenseString As String, Optional nVersionType As Int32 = 0)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bTimerEvent = bTimer
        Me.nVersionType = nVersionType
        sLicense = sLicenseString
        Me.bButton = bButton

    End Sub
    ''' <summary>
    ''' The version type and bButton keep their field defaults, so no suffix is appended to the
    ''' version text.
    ''' </summary>
    Public Sub New(ByVal nStyle As Int32)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bTimerEvent = True
        sLicense = ""
    End Sub
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        bTimerEvent = True
        sLicense = ""
    End Sub

    ''' <summary>
    ''' Lets the user drag the borderless form by any of its labels or panels. oPos holds the
    ''' cursor's screen position from the previous move, and while the left button is down the form
    ''' shifts by the difference. For example, oPos (100,100) and cursor (105,98) move the form 5 px
    ''' right and 2 px up. oPos is updated on every move, so the first drag step only covers the
    ''' distance since the last movement.
    ''' </summary>
    Private Sub About_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseMove, lbVersion.MouseMove, lbNetVersion.MouseMove, lbLicense.MouseMove, lbLine1.MouseMove, lbLine2.MouseMove, lbOS.MouseMove, lbCopyright.MouseMove, lbCompanyName.MouseMove, lbAppName.MouseMove, lbAddress.MouseMove, imgIconUpperLeft.MouseMove, frInfo.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Location = New Point(Me.Location.X + MousePosition.X - oPos.X, Me.Location.Y + MousePosition.Y - oPos.Y)
        End If
        oPos = MousePosition

    End Sub

    Private Sub Login_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        lbAppName.Font = New Font("Microsoft Sans Serif", 18, FontStyle.Bold)
        lbCompanyName.Font = New Font("Microsoft Sans Serif", 18, FontStyle.Bold Or FontStyle.Italic)
        lbLink.LinkColor = lbCompanyName.ForeColor
        ' The link area covers characters 0 to 30 of the label text, and its LinkData is the
        ' string passed to the shell when it is clicked.
        lbLink.Links.Add(0, 31, "www.example-tools-store.example")
        lbLink.Text = "www.example-tools-store.example"

        Dim sVersionType As String = ""
        ' Maps the version type to a suffix: 0 gives none, 1 Alpha, 2 Beta, and any other value a
        ' release candidate numbered nVersionType minus 2. For example, 3 gives RC1 and 5 gives
        ' RC3.
        Select Case nVersionType
            Case 0 : sVersionType = ""
            Case 1 : sVersionType = "Alpha"
            Case 2 : sVersionType = "Beta"
            Case Else : sVersionType = "RC" & (nVersionType - 2).ToString
        End Select

        ' Indexes 2 and 3 are read below, so ProductVersion must have at least four dot-separated
        ' parts.
        Dim sVersion() As String = Application.ProductVersion.Split(".")
        Dim dtVersion As DateTime = #1/1/2000#
        ' This decodes the automatic build and revision numbering of .NET: build counts days since
        ' 1 Jan 2000 and revision counts seconds since midnight divided by two. For example,
        ' 1.0.7000.21600 becomes 2000-01-01 plus 7000 days plus 43200 seconds. A build of 0 means
        ' no date is encoded, so the assembly file's creation time is used instead.
        If Application.ProductVersion.Split(".")(2) > 0.0 Then
            dtVersion = dtVersion.AddDays(Application.ProductVersion.Split(".")(2))
            dtVersion = dtVersion.AddSeconds(Application.ProductVersion.Split(".")(3) * 2)
        Else
            dtVersion = IO.File.GetCreationTime(Me.GetType.Assembly.Location)
        End If

        lbAppName.Text = Application.ProductName
        lbVersion.Text = Convert.ToChar(86) & Convert.ToChar(101) & Convert.ToChar(114) & Convert.ToChar(115) & Convert.ToChar(105) & Convert.ToChar(111) & Convert.ToChar(110) _
                        & Convert.ToChar(32) & sVersion(0) & Convert.ToChar(46) & sVersion(1) & Convert.ToChar(32) & Convert.ToChar(82) & Convert.ToChar(101) & Convert.ToChar(108) _
                        & Convert.ToChar(101) & Convert.ToChar(97) & Convert.ToChar(115) & Convert.ToChar(101) & Convert.ToChar(32) & sVersion(2) & Convert.ToChar(46) & sVersion(3) & " " & sVersionType
        lbVersion.Text &= " (" & dtVersion.ToShortDateString & ")"
        lbCompanyName.Text = Convert.ToChar(69) & Convert.ToChar(120) & Convert.ToChar(97) & Convert.ToChar(109) & Convert.ToChar(112) & Convert.ToChar(108) & Convert.ToChar(101) _
                            & Convert.ToChar(32) & Convert.ToChar(84) & Convert.ToChar(111) & Convert.ToChar(111) & Convert.ToChar(108) & Convert.ToChar(115)
        lbAddress.Text = "Example Street 1; 12345 Sampletown"
        ' Both separator lines are 350 repetitions of the same character built by TextLine.
        lbLine1.Text = TextLine(350)
        lbLine2.Text = TextLine(350)


        lbOS.Text = Functions.GetOperationSystem() & " Release "
        Dim OSVersion As String = ""
        Try
            ' Registry.GetValue returns Nothing when the key itself is missing, so ToString throws
            ' and the Catch branch applies. When only the value is missing it returns the ""
            ' default, and the Else branch applies.
            OSVersion = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ReleaseId", "").ToString
            If Not String.IsNullOrEmpty(OSVersion) Then
                lbOS.Text &= OSVersion
                lbOS.Text &= " (" & Functions.GetOperationSystemVersion()
                lbOS.Text &= ") " & Environment.OSVersion.ServicePack
            Else
                lbOS.Text &= Functions.GetOperationSystemVersion()
                lbOS.Text &= " " & Environment.OSVersion.ServicePack
            End If
        Catch
            lbOS.Text &= Functions.GetOperationSystemVersion()
            lbOS.Text &= " " & Environment.OSVersion.ServicePack
        End Try
        lbLicense.Text = sLicense

        ' The Mono check comes first, then Core. For Core, runtime major versions of 5 and above
        ' are labelled ".NET", and lower ones ".NET Core". Anything else is reported as .NET
        ' Framework.
        If Functions.IsMono() = True Then
            lbNetVersion.Text = Functions.GetMonoRuntimeVersion()
        ElseIf Functions.IsCoreFramework() = True Then
            If Environment.Version.Major >= 5 Then
                lbNetVersion.Text = ".NET " & Environment.Version.ToString
            Else
                lbNetVersion.Text = ".NET Core " & Environment.Version.ToString
            End If
        Else
            lbNetVersion.Text = ".NET Framework " & Environment.Version.ToString
        End If

        lbCopyright.Text = Convert.ToChar(169) & dtVersion.Year & Convert.ToChar(32) & Convert.ToChar(77) & Convert.ToChar(97) & Convert.ToChar(120) _
                        & Convert.ToChar(32) & Convert.ToChar(69) & Convert.ToChar(120) & Convert.ToChar(97) & Convert.ToChar(109) & Convert.ToChar(112) _
                        & Convert.ToChar(108) & Convert.ToChar(101)

        ' In timed mode the OK button is hidden and the form is shortened by 30 px to drop that
        ' button row, and timerClose closes the form after 5000 ms. Otherwise the button is shown
        ' only when bButton is True, and the same 30 px shrink applies without it.
        If bTimerEvent = True Then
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
    ''' Draws a raised 3D frame around the form. Light lines run along the top and left edges, a
    ''' dark line runs just inside the bottom and right edges, and the darkest line runs on the
    ''' outermost bottom and right pixel. Coordinates come from Width and Height, so the frame
    ''' follows any resize, including the 30 px reduction made in Load.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        Using g As Graphics = Me.CreateGraphics()
            ' This code gives your form a border
            Using highlight As New Pen(SystemColors.ControlLightLight)
                g.DrawLine(highlight, 1, 1, Me.Width, 1)
                g.DrawLine(highlight, 1, 1, 1, Me.Height - 2)
            End Using
            Using darkShadow As New Pen(SystemColors.ControlDark)
                g.DrawLine(darkShadow, 1, Me.Height - 2, Me.Width - 1, Me.Height - 2)
                g.DrawLine(darkShadow, Me.Width - 2, 1, Me.Width - 2, Me.Height - 2)
            End Using
            Using dimShadow As New Pen(SystemColors.ControlDarkDark)
                g.DrawLine(dimShadow, 0, Me.Height - 1, Me.Width, Me.Height - 1)
                g.DrawLine(dimShadow, Me.Width - 1, 0, Me.Width - 1, Me.Height - 1)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Returns a string of nLength copies of a single fixed character. A length below 1 skips the
    ''' loop and gives an empty string.
    ''' </summary>
    Private Function TextLine(nLength As Int32) As String
        Dim sRet As String = ""

        For nLoop As Int32 = 1 To nLength
            sRet &= Convert.ToChar(95)
        Next
        Return sRet

    End Function
    ''' <summary>
    ''' Only enabled in timed mode, so the first tick after the 5000 ms interval closes the dialog.
    ''' </summary>
    Private Sub timerClose_Tick(sender As Object, e As System.EventArgs) Handles timerClose.Tick
        Me.Close()
    End Sub

    Private Sub pbOk_Click(sender As System.Object, e As System.EventArgs) Handles pbOk.Click
        Me.Close()
    End Sub

    Private Sub lbLink_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbLink.LinkClicked
        Using myProcess As New Process
            ' With UseShellExecute the shell opens the link data with its default handler instead
            ' of treating it as an executable path. Disposing the Process object in the Using
            ' block does not end the program that was launched.
            myProcess.StartInfo.UseShellExecute = True
            myProcess.StartInfo.FileName = e.Link.LinkData.ToString
            myProcess.Start()
        End Using
    End Sub

End Class
