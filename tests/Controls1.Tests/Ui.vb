Imports System.Reflection
Imports System.Linq

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What a user does to a control: a shown form to host it, mouse and key input through the
''' control's own On… handlers, and a timer that deals with a modal dialog and closes it.
''' </summary>
Public Class Ui

    Shared Sub New()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
    End Sub

    Public Shared Function NewForm() As Form
        Dim oForm As New Form With {.Size = New Size(700, 560), .StartPosition = FormStartPosition.Manual, .Location = New Point(0, 0)}
        oForm.Show()
        Application.DoEvents()
        Return oForm
    End Function

    ''' <summary>Calls a protected On… handler, the way the window procedure would.</summary>
    Public Shared Sub Raise(ByVal oControl As Control, ByVal sHandler As String, ByVal e As EventArgs)
        Dim oMethod As MethodInfo = oControl.GetType().GetMethod(sHandler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {e.GetType()}, Nothing)
        Try
            oMethod.Invoke(oControl, {e})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    Public Shared Sub Mouse(ByVal oControl As Control, ByVal sHandler As String, ByVal nButton As MouseButtons, ByVal nX As Integer, ByVal nY As Integer)
        Raise(oControl, sHandler, New MouseEventArgs(nButton, 1, nX, nY, 0))
    End Sub

    ''' <summary>A left-button drag from oFrom to oTo.</summary>
    Public Shared Sub Drag(ByVal oControl As Control, ByVal oFrom As Point, ByVal oTo As Point)
        Mouse(oControl, "OnMouseDown", MouseButtons.Left, oFrom.X, oFrom.Y)
        Mouse(oControl, "OnMouseMove", MouseButtons.Left, oTo.X, oTo.Y)
        Mouse(oControl, "OnMouseUp", MouseButtons.Left, oTo.X, oTo.Y)
    End Sub

    ''' <summary>A key stroke: KeyDown, KeyPress (when there is a character) and KeyUp.</summary>
    Public Shared Sub Press(ByVal oControl As Control, ByVal nKey As Keys, Optional ByVal sChar As String = "")
        Raise(oControl, "OnKeyDown", New KeyEventArgs(nKey))
        If sChar <> "" Then Raise(oControl, "OnKeyPress", New KeyPressEventArgs(sChar(0)))
        Raise(oControl, "OnKeyUp", New KeyEventArgs(nKey))
    End Sub

    ''' <summary>A key stroke as the window procedure gets it (WM_KEYDOWN, WM_CHAR, WM_KEYUP), so the control's own key handling runs too.</summary>
    Public Shared Sub Type(ByVal oControl As Control, ByVal nKey As Keys, ByVal sChar As String)
        Dim oWndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic)
        For Each oMessage In {Message.Create(oControl.Handle, &H100, New IntPtr(nKey), IntPtr.Zero), Message.Create(oControl.Handle, &H102, New IntPtr(AscW(sChar)), IntPtr.Zero), Message.Create(oControl.Handle, &H101, New IntPtr(nKey), IntPtr.Zero)}
            oWndProc.Invoke(oControl, {oMessage})
        Next
    End Sub

    ''' <summary>
    ''' Starts a timer that waits for a form of type T, hands it to oAction and closes it, so that
    ''' a ShowDialog inside the library returns. Dispose the timer after the call that opens it.
    ''' </summary>
    Public Shared Function OnDialog(Of T As Form)(ByVal oAction As Action(Of T)) As Timer
        Dim oTimer As New Timer With {.Interval = 50}
        AddHandler oTimer.Tick, Sub()
                                    Dim oDialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                    If oDialog Is Nothing OrElse Not oDialog.Visible Then Return
                                    oTimer.Stop()
                                    Try
                                        oAction(oDialog)
                                    Finally
                                        If oDialog.Visible Then oDialog.Close()
                                    End Try
                                End Sub
        oTimer.Start()
        Return oTimer
    End Function

    ''' <summary>A child control found by its Name anywhere below oParent (designer fields are private).</summary>
    Public Shared Function Find(Of T As Control)(ByVal oParent As Control, ByVal sName As String) As T
        Return CType(oParent.Controls.Find(sName, True)(0), T)
    End Function

    Public Shared Function Snap(ByVal oPoint As Point) As Point
        Return New Point(CInt(oPoint.X / 10) * 10, CInt(oPoint.Y / 23) * 23)
    End Function

End Class
