''' <summary>
''' Shows an object in the prgProperties control and records which action the user chose: delete,
''' copy or cut. Both constructors start all three Boolean flags as False. The delete button sets
''' Delete and closes the window, while the copy and cut buttons set the two clipboard flags so that
''' at most one of them is True and leave the window open. Nothing in this class acts on the flags
''' beyond recording them.
''' </summary>
Public Class PropertyViewer2
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Delete = False
        Copy2Clipbopard = False
        Move2Clipbopard = False
    End Sub
    ''' <summary>
    ''' Sets the same defaults as the parameterless constructor, then shows the given object in the
    ''' grid. The parameter is untyped, so any object, or Nothing, is accepted.
    ''' </summary>
    Sub New(ByVal oPropertys)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Delete = False
        Copy2Clipbopard = False
        Move2Clipbopard = False
        Me.oPropertys = oPropertys
        Me.prgProperties.SelectedObject = oPropertys

    End Sub
    ''' <summary>
    ''' Backing field for Propertys. It stays in step with the grid only when set through the
    ''' property setter or the second constructor.
    ''' </summary>
    Dim oPropertys
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Property Propertys() As Object
        Get
            Return oPropertys
        End Get
        Set(ByVal Value As Object)
            ' Storing the value and rebinding the grid together keeps the getter returning what
            ' the grid shows.
            oPropertys = Value
            Me.prgProperties.SelectedObject = Value
        End Set
    End Property

    Dim _Delete As Boolean
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Delete() As Boolean
        Get
            Return _Delete
        End Get
        Set(ByVal Value As Boolean)
            _Delete = Value
        End Set
    End Property
    Dim _Copy2Clipbopard As Boolean
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Copy2Clipbopard() As Boolean
        Get
            Return _Copy2Clipbopard
        End Get
        Set(ByVal Value As Boolean)
            _Copy2Clipbopard = Value
        End Set
    End Property
    Dim _Move2Clipbopard As Boolean
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Property Move2Clipbopard() As Boolean
        Get
            Return _Move2Clipbopard
        End Get
        Set(ByVal Value As Boolean)
            _Move2Clipbopard = Value
        End Set
    End Property
    Private Sub pbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDelete.Click
        ' Delete is still readable after the window closes. The copy and cut flags keep whatever
        ' values they had.
        Delete = True
        Me.Close()
    End Sub

    Private Sub pbCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCopy.Click
        ' Copy and cut clear each other, so pressing Copy and then Cut leaves only Move2Clipbopard
        ' True.
        Copy2Clipbopard = True
        Move2Clipbopard = False
    End Sub

    Private Sub pbCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCut.Click
        Copy2Clipbopard = False
        Move2Clipbopard = True
    End Sub
End Class
