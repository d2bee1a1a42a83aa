''' <summary>
''' A form that shows an object in a property grid and records what the user chose, for the caller
''' to read back through public properties. The caller passes the object, and with the four-argument
''' constructor also a current tab-page index, an upper bound and a frame caption. The add and
''' delete buttons set their flag and close the form. The arrow buttons move ActualTabPageIndex
''' within its bounds, and the copy, cut and copy-page buttons keep exactly one clipboard flag set.
''' </summary>
Public Class PropertyViewer

#Region "Member"

    ''' <summary>
    ''' The object being edited; the Propertys setter keeps it in step with the grid.
    ''' </summary>
    Private oPropertys As Object
    ''' <summary>
    ''' Exclusive upper bound for ActualTabPageIndex, set only by the four-argument constructor;
    ''' elsewhere it stays 0, so pbRight never advances the index.
    ''' </summary>
    Private nMaxTabPageIndex As Integer

#End Region

#Region "Constructors"

    Public Sub New()
        
        InitializeComponent()
        ' All flags start False so that, after the form closes, the caller sees only choices made
        ' in this session.
        AddTabPage = False
        DeleteTabPage = False
        frTabPage.Visible = False
        Copy2Clipbopard = False
        Move2Clipbopard = False
        CopyTabPage2Clipbopard = False
        ' The tab-page frame is hidden, so the properties frame moves up into its place.
        frProperties.Top = frTabPage.Top
    End Sub

    Public Sub New(ByVal oPropertys As Object, ByVal nActualTabPageIndex As Integer, ByVal nMaxTabPageIndex As Integer, ByVal sTabPageText As String)
        
        InitializeComponent()

        frTabPage.Text = sTabPageText
        AddTabPage = False
        DeleteTabPage = False
        Copy2Clipbopard = False
        Move2Clipbopard = False
        CopyTabPage2Clipbopard = False

        Me.nMaxTabPageIndex = nMaxTabPageIndex
        ' The starting index is shown in dfTabOrder, which the arrow buttons keep updated.
        Me.ActualTabPageIndex = nActualTabPageIndex
        Me.oPropertys = oPropertys
        prgProperties.SelectedObject = oPropertys
        dfTabOrder.Text = nActualTabPageIndex.ToString

    End Sub

    Public Sub New(ByVal oPropertys As Object)
        
        InitializeComponent()

        frTabPage.Visible = False
        frProperties.Top = frTabPage.Top
        ' Grows the grid frame by 159 to fill the space left by the hidden tab-page frame. The
        ' clipboard flags are not reset here; as Boolean properties they already start False.
        frProperties.Height += 159
        AddTabPage = False
        DeleteTabPage = False

        Me.oPropertys = oPropertys
        prgProperties.SelectedObject = oPropertys

    End Sub

#End Region

#Region "Properties"

    <System.ComponentModel.DesignerSerializationVisibility _
    (System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Propertys() As Object
        Get
            Return oPropertys
        End Get
        Set(ByVal Value As Object)
            oPropertys = Value
            ' Updating the grid along with the field makes the new object appear at once.
            prgProperties.SelectedObject = Value
        End Set
    End Property

#End Region


#Region "Events"

    Private Sub pbAddTabPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAddTabPage.Click
        AddTabPage = True
        ' Closing right after setting the flag lets the caller check AddTabPage once the dialog
        ' returns.
        Me.Close()
    End Sub

    Private Sub pbDeleteAddTabPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDeleteAddTabPage.Click
        DeleteTabPage = True
        Me.Close()
    End Sub

#End Region

#Region "Properties"

    <System.ComponentModel.DesignerSerializationVisibility _
    (System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property AddTabPage() As Boolean

    <System.ComponentModel.DesignerSerializationVisibility _
    (System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property DeleteTabPage() As Boolean

    <System.ComponentModel.DesignerSerializationVisibility _
    (System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property ActualTabPageIndex() As Integer

#End Region


#Region "pbLeft_Click"

    Private Sub pbLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbLeft.Click

        ' Stops at 0, so pressing left at index 0 changes nothing.
        If ActualTabPageIndex > 0 Then
            ActualTabPageIndex -= 1
            dfTabOrder.Text = ActualTabPageIndex.ToString
        End If

    End Sub

#End Region

#Region "pbRight_Click"

    Private Sub pbRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRight.Click

        ' With nMaxTabPageIndex 3, the index rises at most to 2.
        If ActualTabPageIndex < (nMaxTabPageIndex - 1) Then
            ActualTabPageIndex += 1
            dfTabOrder.Text = ActualTabPageIndex.ToString
        End If

    End Sub

#End Region

    <System.ComponentModel.DesignerSerializationVisibility _
    (System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Copy2Clipbopard() As Boolean

    <System.ComponentModel.DesignerSerializationVisibility _
    (System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Move2Clipbopard() As Boolean

    <System.ComponentModel.DesignerSerializationVisibility _
    (System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property CopyTabPage2Clipbopard() As Boolean

    Private Sub pbCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCopy.Click

        ' Clearing the other two flags means the last clipboard button pressed wins; unlike add
        ' and delete, these buttons do not close the form.
        Copy2Clipbopard = True
        Move2Clipbopard = False
        CopyTabPage2Clipbopard = False

    End Sub

    Private Sub pbCopyTabPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCopyTabPage.Click

        Copy2Clipbopard = False
        Move2Clipbopard = False
        CopyTabPage2Clipbopard = True

    End Sub

    Private Sub pbCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCut.Click

        Copy2Clipbopard = False
        Move2Clipbopard = True
        CopyTabPage2Clipbopard = False

    End Sub

End Class
