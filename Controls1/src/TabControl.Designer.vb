<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabControl
	Inherits System.Windows.Forms.TabControl
	
	'Control reimplements Dispose to clean up the component list.
	'It is important to call MyBase.Dispose(disposing) to ensure
	'that the control is properly disposed.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	
	'Required by the Component Designer
	Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer.
    'You can modify it using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        'Hinzugefügt von der Komponenten-Designansicht.
    End Sub


End Class
