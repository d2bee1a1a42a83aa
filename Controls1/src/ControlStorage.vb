Imports System.ComponentModel

''' <summary>
''' Marked serializable so a DataObject can place a snapshot on the clipboard. Every value kept in
''' PropertyList, Items and SubControls must also serialize for that to succeed.
''' </summary>
<Serializable()> _
Public Class ControlStorage

    ''' <summary>
    ''' Maps each captured property name to its value. Image-valued properties are kept as Base64
    ''' strings rather than as Image objects.
    ''' </summary>
    Private oPropertyList As Hashtable = New Hashtable
    ''' <summary>
    ''' Holds one snapshot per child control or tab page, in the same order as the source
    ''' collection. It stays Nothing until the control constructor sizes it.
    ''' </summary>
    Private oSubControls() As ControlStorage
    ''' <summary>
    ''' Holds the entries of a control's Items collection, each stored only as its ToString text, so
    ''' list items come back as strings.
    ''' </summary>
    Private oItems As List(Of [String]) = New List(Of String)
    Private bCopy As Boolean = False

    Public Property ControlName As String
    Public Property ControlNamespace As String

    ''' <summary>
    ''' Setting the flag pushes the same value down through every nested snapshot, so a whole tree
    ''' is marked as a copy in one assignment.
    ''' </summary>
    Public Property Copy() As Boolean
        Get
            Return bCopy
        End Get
        Set(ByVal value As Boolean)
            bCopy = value
            If Not oSubControls Is Nothing Then
                For Each oControl In oSubControls
                    oControl.Copy = bCopy
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' True when the snapshot itself is recreated on paste; False means only its SubControls are
    ''' recreated.
    ''' </summary>
    Public Property BaseControl() As Boolean

    Public Property SubControls() As ControlStorage()
        Get
            Return oSubControls
        End Get

        Set(ByVal Value As ControlStorage())
            oSubControls = Value
        End Set

    End Property

    Public Property PropertyList() As Hashtable
        Get
            Return oPropertyList
        End Get

        Set(ByVal Value As Hashtable)
            oPropertyList = Value
        End Set

    End Property

    Public Property Items() As List(Of [String])
        Get
            Return oItems
        End Get

        Set(ByVal Value As List(Of [String]))
            oItems = Value
        End Set

    End Property

    ''' <summary>
    ''' Leaves SubControls as Nothing and both collections empty.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Captures a control and, recursively, all of its children into a tree of snapshots.
    ''' </summary>
    Public Sub New(ByVal oControl As Control)
        ControlName = oControl.GetType.Name
        ControlNamespace = oControl.GetType.Namespace
        Copy = False
        BaseControl = True
        ' my implementation of deep-copy object (Control & subcontrols)
        Dim oProperties As PropertyDescriptorCollection = TypeDescriptor.GetProperties(oControl)
        For Each Property_Renamed As PropertyDescriptor In oProperties
            Try
                ' Each listed name with an empty Case body is skipped entirely, since a Visual
                ' Basic Case never falls through. Cursor is among the skipped names even though it
                ' sits just above Icon.
                Select Case Property_Renamed.Name
                    Case "AccessibilityObject"
                    Case "LayoutEngine"
                    Case "BindingContext"
                    Case "ContextMenu"
                    Case "ContextMenuStrip"
                    Case "Controls"
                    Case "DataBindings"
                    Case "Parent"
                    Case "Region"
                    Case "Site"
                    Case "TopLevelControl"
                    Case "WindowTarget"
                    Case "Container"
                    Case "AutoCompleteCustomSource"
                    Case "FormatInfo"
                    Case "ImageList"
                    Case "HorizontalScroll"
                    Case "VerticalScroll"
                    Case "DockPadding"
                    Case "FlatAppearance"
                    Case "ActiveControl"
                    Case "ParentForm"
                    Case "Accelerations"
                    Case "Handle"
                    Case "IsHandleCreated"
                    Case "SelectedTab"
                    Case "TabPages"
                    Case "Cursor"
                    Case "Icon"
                        ' The image is turned into bytes by ImageConverter and then into a Base64
                        ' string. If either step fails, the property is simply not stored.
                        Try
                            Dim oImageConverter As System.Drawing.ImageConverter
                            oImageConverter = New System.Drawing.ImageConverter
                            PropertyList.Add(Property_Renamed.Name, Convert.ToBase64String(CType(oImageConverter.ConvertTo(Property_Renamed.GetValue(oControl), GetType(Byte())), Byte())))
                        Catch
                        End Try
                    Case "Bitmap"
                        ' Same Base64 capture as Icon.
                        Try
                            Dim oImageConverter As System.Drawing.ImageConverter
                            oImageConverter = New System.Drawing.ImageConverter
                            PropertyList.Add(Property_Renamed.Name, Convert.ToBase64String(CType(oImageConverter.ConvertTo(Property_Renamed.GetValue(oControl), GetType(Byte())), Byte())))
                        Catch
                        End Try
                    Case "Original"
                        ' Same Base64 capture as Icon.
                        Try
                            Dim oImageConverter As System.Drawing.ImageConverter
                            oImageConverter = New System.Drawing.ImageConverter
                            PropertyList.Add(Property_Renamed.Name, Convert.ToBase64String(CType(oImageConverter.ConvertTo(Property_Renamed.GetValue(oControl), GetType(Byte())), Byte())))
                        Catch
                        End Try
                    Case "Image"
                        ' Same Base64 capture as Icon; the string is decoded again when the
                        ' properties are restored.
                        Try
                            Dim oImageConverter As System.Drawing.ImageConverter
                            oImageConverter = New System.Drawing.ImageConverter
                            PropertyList.Add(Property_Renamed.Name, Convert.ToBase64String(CType(oImageConverter.ConvertTo(Property_Renamed.GetValue(oControl), GetType(Byte())), Byte())))
                        Catch
                        End Try
                    ' Any Items value is read as an IEnumerable and its entries go to oItems, not
                    ' PropertyList. A control whose Items is Nothing throws here, and the outer
                    ' Catch skips it.
                    Case "Items"
                        Dim oItemCollection As System.Collections.IEnumerable
                        oItemCollection = CType(Property_Renamed.GetValue(oControl), System.Collections.IEnumerable)
                        For Each oObject In oItemCollection
                            oItems.Add(oObject.ToString)
                        Next
                    Case Else
                        ' AndAlso binds tighter than OrElse, so the value is skipped only when the
                        ' property is Text and the control is a RichTextBox or
                        ' RichTextBoxPrintCtrl. For example, a TextBox's Text is stored but a
                        ' RichTextBox's Text is not, because its content travels in Rtf.
                        Try
                            'skip selected text in rich text box, because rich text contain all
                            If oControl.GetType.Name <> "RichTextBoxPrintCtrl" AndAlso
                                oControl.GetType.Name <> "RichTextBox" OrElse
                                Property_Renamed.Name <> "Text" Then

                                PropertyList.Add(Property_Renamed.Name, Property_Renamed.GetValue(oControl))
                            End If
                        Catch ex As Exception
                            ' On failure the same Add is tried once more, and a second failure is
                            ' ignored.
                            Try
                                PropertyList.Add(Property_Renamed.Name, Property_Renamed.GetValue(oControl))
                            Catch
                            End Try
                        End Try
                End Select

            Catch
            End Try
        Next

        'if have sub controls then
        ReDim oSubControls(oControl.Controls.Count - 1)
        ' The ReDim above sizes the array to Controls.Count, so 3 children give indices 0 to 2 and
        ' no children give an empty array. A tab control's pages are stored through its TabPages
        ' list instead.
        If oControl.GetType.Name = "TabControl" Then
            Dim sNamespace As String = oControl.GetType.Namespace
            If sNamespace = "Controls1" Then
                Dim oTabControl = DirectCast(oControl, Controls1.TabControl)
                If oTabControl.TabPages.Count > 0 Then
                    For i As Integer = 0 To oTabControl.TabPages.Count - 1
                        ' Each page is made the selected tab before its snapshot is taken, so it
                        ' is captured while it is the page being shown.
                        oTabControl.SelectedTab = oTabControl.TabPages(i)
                        oSubControls(i) = New ControlStorage(oTabControl.TabPages(i))
                    Next
                End If
            ElseIf sNamespace = "System.Windows.Forms" Then
                Dim oTabControl = DirectCast(oControl, System.Windows.Forms.TabControl)
                If oTabControl.TabPages.Count > 0 Then
                    For i As Integer = 0 To oTabControl.TabPages.Count - 1
                        oTabControl.SelectedTab = oTabControl.TabPages(i)
                        oSubControls(i) = New ControlStorage(oTabControl.TabPages(i))
                    Next
                End If
            End If
        Else
            ' Other controls recurse over Controls in order, so oSubControls(i) matches
            ' Controls(i).
            If oControl.Controls.Count > 0 Then
                For i As Integer = 0 To oControl.Controls.Count - 1
                    oSubControls(i) = New ControlStorage(oControl.Controls(i))
                Next
            End If
        End If
    End Sub
End Class
