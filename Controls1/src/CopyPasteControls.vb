Imports System.Windows.Forms
Imports System.Reflection
Imports System.ComponentModel

''' <summary>
''' Shared helpers that move control trees between the UI and the clipboard, using ControlStorage
''' snapshots under the data format name "ControlStorage".
''' </summary>
Public Class CopyPasteControls

    ''' <summary>
    ''' Rebuilds a control from a snapshot, adds it to the given collection and recurses into its
    ''' SubControls. Any exception yields a new unparented Control instead.
    ''' </summary>
    Private Shared Function CreateControl(ByVal oControlStorage As ControlStorage, ByVal oParentControlCollection As Control.ControlCollection) As Control
        Try
            Dim oControl As Control

            ' The type is found by joining namespace and name, so "System.Windows.Forms" and
            ' "TextBox" give "System.Windows.Forms.TextBox". That name is looked up in the
            ' assembly defining the matching Label type, and any other namespace produces a plain
            ' Control.
            Select Case oControlStorage.ControlNamespace
                Case "Controls1"
                    oControl = DirectCast(Activator.CreateInstance(Assembly.Load(GetType(Label).Assembly.FullName).GetType(oControlStorage.ControlNamespace & "." & oControlStorage.ControlName)), Control)
                Case "System.Windows.Forms"
                    oControl = DirectCast(Activator.CreateInstance(Assembly.Load(GetType(System.Windows.Forms.Label).Assembly.FullName).GetType(oControlStorage.ControlNamespace & "." & oControlStorage.ControlName)), Control)
                Case Else
                    oControl = New Control
            End Select
            ' Stored properties are applied before the control joins its parent.
            SetControlProperties(oControl, oControlStorage)

            'add control to form
            oParentControlCollection.Add(oControl)

            'trigger something, dont know, i just add it and it works.
            oControl.Name = oControl.Name
            oControl.Parent.Name = oControl.Parent.Name

            'if have sub controls then
            'loop to sub
            For Each Item In oControlStorage.SubControls
                ' Children are added to the new control's own Controls collection. A snapshot
                ' whose SubControls is Nothing throws here and ends in the Catch.
                CreateControl(Item, oControl.Controls)
            Next
            Return oControl
        Catch
            Return New Control
        End Try
    End Function

    ''' <summary>
    ''' Restores stored values by matching property names on the new control. A value that cannot be
    ''' set is skipped silently.
    ''' </summary>
    Private Shared Sub SetControlProperties(ByVal oControl As Control, ByVal oControlStorage As ControlStorage)
        Dim sRTF As String = ""
        Dim oBitmap As Image = Nothing
        Dim bEnableCopyControl = False

        'set back all properties
        'not allow set read-only properties such as DockPadding, ...
        Dim oProperties As PropertyDescriptorCollection = TypeDescriptor.GetProperties(oControl)
        For Each Property_Renamed As PropertyDescriptor In oProperties
            If oControlStorage.PropertyList.Contains(Property_Renamed.Name) Then
                Try
                    ' Rtf, Image and Editable are held in locals and applied after the loop, so
                    ' they are set only after every other stored property.
                    If Property_Renamed.Name = "Rtf" Then
                        sRTF = oControlStorage.PropertyList(Property_Renamed.Name).ToString
                    ElseIf Property_Renamed.Name = "Image" Then
                        ' Decodes the Base64 string back to bytes, then to an image through
                        ' ImageConverter.
                        oBitmap = CType(New System.Drawing.ImageConverter().ConvertFrom(Convert.FromBase64String(oControlStorage.PropertyList(Property_Renamed.Name).ToString)), Image)
                    ElseIf Property_Renamed.Name = "Bitmap" OrElse Property_Renamed.Name = "Original" Then
                        Property_Renamed.SetValue(oControl, CType(New System.Drawing.ImageConverter().ConvertFrom(Convert.FromBase64String(oControlStorage.PropertyList(Property_Renamed.Name).ToString)), Bitmap))
                    Else
                        If Property_Renamed.Name = "Editable" Then
                            ' Editable is read back through its text form.
                            bEnableCopyControl = CBool(oControlStorage.PropertyList(Property_Renamed.Name).ToString)
                        Else
                            Property_Renamed.SetValue(oControl, oControlStorage.PropertyList(Property_Renamed.Name))
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If
        Next

        'set list items
        If oControlStorage.Items.Count > 0 Then
            Try
                ' Any control whose Items property implements IList has its current items cleared
                ' and replaced by the stored strings. A control without such a property throws
                ' here and is skipped.
                Dim oItems As IList = CType(TypeDescriptor.GetProperties(oControl)("Items").GetValue(oControl), IList)
                oItems.Clear()
                For Each sItem As [String] In oControlStorage.Items
                    oItems.Add(sItem)
                Next
            Catch
            End Try
        End If

        'if copy then change control name
        'this is an inherit class
        If oControlStorage.Copy Then
            ' A copy gets a new GUID string as its name, so it cannot share a name with the
            ' control it came from.
            oControl.Name = Guid.NewGuid.ToString
        End If

        Select Case oControlStorage.ControlName
            ' A stored Image is applied only when the snapshot names a PushButton.
            Case "PushButton" : If oBitmap IsNot Nothing Then CType(oControl, PushButton).Image = oBitmap
        End Select

        ' Editable is written back only when the stored value was True.
        If bEnableCopyControl = True Then
            Dim oProperty As PropertyDescriptor = oProperties.Find("Editable", True)
            oProperty.SetValue(oControl, bEnableCopyControl)
        End If

        ' An empty stored Rtf leaves the content as set by the other properties.
        If Not String.IsNullOrEmpty(sRTF) Then
            Select Case oControlStorage.ControlNamespace
                Case "RichTextBoxPrintCtrl"
                    CType(oControl, RichTextBoxPrintCtrl).Rtf = sRTF
                Case Else
                    CType(oControl, System.Windows.Forms.RichTextBox).Rtf = sRTF
            End Select
        End If
    End Sub

    ''' <summary>
    ''' TabPage variant of the restore, with the same name matching and copy renaming but none of
    ''' the Rtf, image, Editable or Items handling.
    ''' </summary>
    Private Shared Sub SetControlProperties(ByVal oControl As System.Windows.Forms.TabPage, ByVal oControlStorage As ControlStorage)
        Dim oProperties As PropertyDescriptorCollection = TypeDescriptor.GetProperties(oControl)
        For Each Property_Renamed As PropertyDescriptor In oProperties
            If oControlStorage.PropertyList.Contains(Property_Renamed.Name) Then
                Try
                    Property_Renamed.SetValue(oControl, oControlStorage.PropertyList(Property_Renamed.Name))
                Catch ex As Exception
                End Try
            End If
        Next
        'if copy then change control name
        'this is an inherit class
        If oControlStorage.Copy Then
            oControl.Name = Guid.NewGuid.ToString
        End If
    End Sub

    ''' <summary>
    ''' Puts a snapshot on the clipboard. BaseControl stays True from the constructor, so pasting
    ''' recreates the control itself.
    ''' </summary>
    Public Shared Sub CopyControl2ClipBoard(ByVal oControl As Windows.Forms.Control)
        Dim oControlStorage As ControlStorage = New ControlStorage(oControl)

        Dim oDataObject As DataObject = New DataObject
        oDataObject.SetData("ControlStorage", True, oControlStorage)

        ' Marks the whole snapshot tree as a copy so that pasted controls are renamed.
        oControlStorage.Copy = True
        ' Passing False leaves the data on the clipboard only while the application is running.
        Clipboard.SetDataObject(oDataObject, False)
    End Sub

    ''' <summary>
    ''' With bBaseControl False, pasting recreates only the children, directly into the target
    ''' collection.
    ''' </summary>
    Public Shared Sub CopyControl2ClipBoard(ByVal oControl As Windows.Forms.Control, ByVal bBaseControl As Boolean)
        Dim oControlStorage As ControlStorage = New ControlStorage(oControl)
        oControlStorage.BaseControl = bBaseControl
        Dim oDataObject As DataObject = New DataObject
        oDataObject.SetData("ControlStorage", True, oControlStorage)

        oControlStorage.Copy = True
        Clipboard.SetDataObject(oDataObject, False)
    End Sub

    ''' <summary>
    ''' Cut operation: Copy stays False so pasted controls keep their names, and the original then
    ''' leaves its parent.
    ''' </summary>
    Public Shared Sub MoveControl2ClipBoard(ByVal oControl As Windows.Forms.Control)
        Dim oControlStorage As ControlStorage = New ControlStorage(oControl)
        Dim oDataObject As DataObject = New DataObject
        oDataObject.SetData("ControlStorage", True, oControlStorage)
        Clipboard.SetDataObject(oDataObject, False)
        'remove
        oControl.Parent.Controls.Remove(oControl)
    End Sub

    Public Shared Sub MoveControl2ClipBoard(ByVal oControl As Windows.Forms.Control, ByVal bBaseControl As Boolean)
        Dim oControlStorage As ControlStorage = New ControlStorage(oControl)
        Dim oDataObject As DataObject = New DataObject
        oControlStorage.BaseControl = bBaseControl

        oDataObject.SetData("ControlStorage", True, oControlStorage)
        Clipboard.SetDataObject(oDataObject, False)
        'remove
        If bBaseControl Then
            ' The base control is removed whole; otherwise only its children are cleared and the
            ' container stays in place.
            oControl.Parent.Controls.Remove(oControl)
        Else
            oControl.Controls.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Returns a new empty Control when the clipboard holds no snapshot, Nothing when only children
    ''' were pasted, and otherwise the rebuilt control.
    ''' </summary>
    Public Shared Function GetControlFromClipBoard(ByVal oParentControlCollection As Control.ControlCollection) As Control
        Dim oControl As Control = New Control
        Dim oDataObject As IDataObject = Clipboard.GetDataObject

        If Not oDataObject Is Nothing AndAlso oDataObject.GetDataPresent("ControlStorage") Then
            Dim oControlStorage As ControlStorage = Nothing
            ' TryCast gives Nothing for data of another type, which leaves the empty Control as
            ' the result.
            oControlStorage = TryCast(oDataObject.GetData("ControlStorage"), ControlStorage)
            If Not oControlStorage Is Nothing Then
                If oControlStorage.BaseControl Then
                    oControl = CreateControl(oControlStorage, oParentControlCollection)
                Else
                    oControl = Nothing
                    'it was childcontrol
                    For Each Item In oControlStorage.SubControls
                        CreateControl(Item, oParentControlCollection)
                    Next
                End If
            End If
        End If

        Return oControl
    End Function

End Class
