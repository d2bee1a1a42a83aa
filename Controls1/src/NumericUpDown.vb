Imports System.ComponentModel

''' <summary>
''' A number box that the design menus of Frame and Panel place on a grid, like DateTimePicker.
''' </summary>
Public Class NumericUpDown
    Inherits System.Windows.Forms.NumericUpDown

    Dim bEditable As Boolean = False
    Dim oBackColor As Color

    Public Sub New()
        MyBase.New()
        FitToGrid = False
        Editable = False
        FitToGridSize = New Point(10, 23)
    End Sub

    Public Sub New(oParent As Windows.Forms.Control)
        MyBase.New()
        Width = 105
        Parent = oParent
        Parent.Controls.Add(Me)
        FitToGrid = True
        Editable = True
        FitToGridSize = New Point(10, 23)
        If String.IsNullOrEmpty(Name) Then Name = Guid.NewGuid.ToString
        Parent.Controls(Name).Select()
        BringToFront()
    End Sub

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Editable As Boolean
        Get
            Return bEditable
        End Get
        Set(ByVal Value As Boolean)
            ' As in DateTimePicker, the colour is saved on entering edit mode and restored on leaving it.
            If Value And Not bEditable Then
                oBackColor = BackColor
                BackColor = Color.LightBlue
            ElseIf bEditable And Not Value Then
                BackColor = oBackColor
            End If
            bEditable = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property FitToGrid As Boolean

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property FitToGridSize As Point

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property Location As Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal Value As Point)
            If FitToGrid Then
                MyBase.Location = New Point(CInt(Value.X / FitToGridSize.X) * FitToGridSize.X, CInt(Value.Y / FitToGridSize.Y) * FitToGridSize.Y)
            Else
                MyBase.Location = Value
            End If
        End Set
    End Property

End Class
