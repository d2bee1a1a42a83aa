' A Windows Forms tab control that can switch into an edit mode where the user drags it to move
' it, drags its edges to resize it, Ctrl-clicks to toggle Mark, and right-clicks to edit its
' settings in a PropertyViewer dialog. TextOnlyEditable and ReducedEditable choose which settings
' object the dialog shows: SettingsText, SettingsReduced or the full Settings. Only the full level
' also adds, deletes and reorders tab pages and passes clipboard requests to CopyPasteControls.
' While the pointer hovers, OnMouseMove records edge flags; OnMouseDown reads them to start either
' a resize or a move, OnMouseMove carries it out, and OnMouseUp ends it, restores the cursor and
' snaps to the grid. When Editable is False, each mouse handler passes the event to the base
' class.
Imports System.ComponentModel
Imports System.Math
<ToolboxBitmap(GetType(TabControl),"TabControl.png")> _
Public Partial Class TabControl
	Inherits System.Windows.Forms.TabControl

	''' <summary>
	''' Parameterless constructor: editing and grid snapping stay off, and the grid defaults to 10
	''' by 23 pixels.
	''' </summary>
	Public Sub New
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent
		TextOnlyEditable = False
		ReducedEditable = False
		FitToGrid = False
		Editable = False
		' The cursor is captured here so the Editable setter and OnMouseUp can put it back after a
		' drag changed it.
		oCursorStore = MyBase.Cursor
		FitToGridSize = New Point( 10,23)
	End Sub
	''' <summary>
	''' Constructor for runtime creation: it attaches itself to oParent, turns editing and grid
	''' snapping on, and starts with two pages, each filled by a Frame.
	''' </summary>
	Public Sub New (ByVal oParent As Control)
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent
		TextOnlyEditable = False
		ReducedEditable = False
		' oParent must not be Nothing, because its Controls collection is used immediately.
		Me.Parent = oParent
		Me.Parent.Controls.Add (Me)
		FitToGrid = True
		Editable = True
		oCursorStore = MyBase.Cursor
		FitToGridSize = New Point( 10,23)
		
		' Editierbares Alignment Control vorbereiten
		If String.IsNullOrEmpty(Me.Name) Then Me.Name = System.Guid.Empty.NewGuid.ToString
		Me.Parent.Controls(Me.Name).Select
		Me.BringToFront
	
		Dim oNewTabPage As TabPage = New TabPage
        oNewTabPage.Name = Guid.Empty.NewGuid.ToString
		oNewTabPage.Text = "TabPage1"
		Me.TabPages.Add (oNewTabPage)
		oNewTabPage = New TabPage
        oNewTabPage.Name = Guid.Empty.NewGuid.ToString
		oNewTabPage.Text = "TabPage2"
		Me.TabPages.Add (oNewTabPage)
		Dim oNextTabPage As TabPage
		' Every page gets a docked Frame as its first child; OnMouseDown later casts Controls(0)
		' of a page to Frame when it renames it.
		For Each oNextTabPage In Me.TabPages
			Dim oFrame As Frame = New Frame( oNextTabPage)
			oFrame.Dock = DockStyle.Fill
			oNextTabPage.Refresh
		Next
	End Sub
#Region "Declarations"
	Private bFixLanguage As Boolean = False
	''' <summary>
	''' Cursor to restore when a move ends or Editable changes.
	''' </summary>
	Private oCursorStore As Windows.Forms.Cursor
	''' <summary>
	''' Point inside the control where the left button went down; move and resize both measure
	''' pointer travel from it.
	''' </summary>
	Private oCursorOffset As Point
	Private bMoving As Boolean = False
	Private bResizing As Boolean = False
	Private bLeftRightOnly As Boolean = False
	''' <summary>
	''' The four edge flags are refreshed on every hover move and tell OnMouseDown whether the press
	''' starts a resize.
	''' </summary>
	Private bLeftEdge As Boolean = False
	Private bRightEdge As Boolean = False
	Private bTopEdge As Boolean = False
	Private bBottomEdge As Boolean = False
	''' <summary>
	''' Control size when a resize started; right and bottom edges grow from this fixed base.
	''' </summary>
	Private oActualSize As Size
	Private bEditable As Boolean = False
	Private bMark As Boolean = False
	
	''' <summary>
	''' ContextMenuStrip saved when editing turns on and put back when it turns off.
	''' </summary>
	Private oContextMenuStripStore As System.Windows.Forms.ContextMenuStrip
#End Region

#Region "New Properties"
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
	public property FixLanguage () As boolean
		get
			Return bFixLanguage
		end get
		set( value As boolean)
			bFixLanguage = value
		end set
	End Property
	
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
	Public Property Editable As Boolean
		Get
			Return bEditable
		End Get
		Set(ByVal Value As Boolean)
			' Any change of mode also cancels a drag in progress and restores the stored cursor.
			bEditable = Value
			If bEditable Then
				oContextMenuStripStore = Me.ContextMenuStrip
				Dim oNextTabPage As TabPage
				For Each oNextTabPage In Me.TabPages
				Next
			Else
				Me.ContextMenuStrip = oContextMenuStripStore
			End If
			bMoving = False
			bResizing = False
			MyBase.Cursor = oCursorStore
		End Set
	End Property
	
	Private _TextOnlyEditable As Boolean
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
	Public Property TextOnlyEditable As Boolean
		Get
			Return _TextOnlyEditable
		End Get
		Set( Value As boolean)
			_TextOnlyEditable = Value
		End Set
	End Property
	
	Private _ReducedEditable As Boolean
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
	Public Property ReducedEditable As Boolean
		Get
			Return _ReducedEditable
		End Get
		Set( Value As boolean)
			_ReducedEditable = Value
		End Set
	End Property
	

	<DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
	Public Property Mark As Boolean
		Get
			Return bMark
		End Get
		Set(ByVal Value As Boolean)
			bMark = Value
		End Set
	End Property
	
	Private _FitToGrid As Boolean
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
	Public Property FitToGrid As Boolean
		Get
			Return _FitToGrid
		End Get
		Set( Value As boolean)
			_FitToGrid = Value
		End Set
	End Property
	
	Private _FitToGridSize As Point
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
	Public Property FitToGridSize As Point
		Get
			Return _FitToGridSize
		End Get
		Set( Value As Point)
			_FitToGridSize = Value
		End Set
	End Property
	
	Private _Code As string
	<Category("Data")> _
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
	Public Property Code As string
		Get
			Return _Code
		End Get
		Set( Value As string)
			_Code = Value
		End Set
	End Property
#End Region

#Region "Overridden Properties"
	<DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> Public Shadows Property Location As Point
		Get
			Return MyBase.Location
		End Get
		Set( value As Point)
			' Rounds to the nearest grid multiple: X 47 with grid 10 gives 4.7, then 5, then 50; Y
			' 35 with grid 23 gives 1.52, then 2, then 46. CInt rounds halves to even, so X 45
			' gives 40. Because the property is Shadows, this runs only when the control is used
			' through a TabControl reference.
			If FitToGrid Then
				MyBase.Location = New Point(CInt(value.X / FitToGridSize.X) * FitToGridSize.X, CInt(value.Y / FitToGridSize.Y) * FitToGridSize.Y)
			Else
				MyBase.Location = value
			End If
		End Set
	End  Property
#End Region

#Region "Subclassing"
	''' <summary>
	''' Full set of values shown in the PropertyViewer for the unrestricted edit level; OnMouseDown
	''' fills it from the control and copies it back after the dialog closes.
	''' </summary>
	Public Class Settings
		Private _TabPageText As String
		Private _Anchor As System.Windows.Forms.AnchorStyles
		Private _Location As System.Drawing.Point
		Private _Size As System.Drawing.Size
		Private _Code As string
		
		<Category("Appearance")> _
		Public Property TabPageText As String
			Get
				Return _TabPageText
			End Get
			Set( Value As String)
				_TabPageText = Value
			End Set
		End Property
		
		<Category("Layout")> _
		Public Property Anchor As System.Windows.Forms.AnchorStyles
			Get
				Return _Anchor
			End Get
			Set( Value As System.Windows.Forms.AnchorStyles)
				_Anchor = Value
			End Set
		End Property
		
		<Category("Layout")> _
		Public Property Location As System.Drawing.Point
			Get
				Return _Location
			End Get
			Set(Value As Point)
				_Location = Value
			End Set
		End Property
		
		<Category("Layout")> _
		Public Property Size As System.Drawing.Size
			Get
				Return _Size
			End Get
			Set(Value As Size)
				_Size = Value
			End Set
		End Property
		
		''' <summary>
		''' Code is edited with the multiline string editor in the property grid.
		''' </summary>
		<Category("Data"), Editor(GetType(System.ComponentModel.Design.MultilineStringEditor), GetType(System.Drawing.Design.UITypeEditor))> _
		Public Property Code As string
			Get
				Return _Code
			End Get
			Set( Value As string)
				_Code = Value
			End Set
		End Property
	End Class

	''' <summary>
	''' Text-only edit level: only the selected page's caption is offered.
	''' </summary>
	Public Class SettingsText
		Private _TabPageText As String
				
		<Category("Appearance")> _
		Public Property TabPageText As String
			Get
				Return _TabPageText
			End Get
			Set( Value As String)
				_TabPageText = Value
			End Set
		End Property
		
	End Class

	''' <summary>
	''' Reduced edit level: page caption plus position and size, but no anchor, code or page
	''' management.
	''' </summary>
	Public Class SettingsReduced
		Private _TabPageText As String
		Private _Location As System.Drawing.Point
		Private _Size As System.Drawing.Size
		
		<Category("Appearance")> _
		Public Property TabPageText As String
			Get
				Return _TabPageText
			End Get
			Set( Value As String)
				_TabPageText = Value
			End Set
		End Property
		
		<Category("Layout")> _
		Public Property Location As System.Drawing.Point
			Get
				Return _Location
			End Get
			Set(Value As Point)
				_Location = Value
			End Set
		End Property
		
		<Category("Layout")> _
		Public Property Size As System.Drawing.Size
			Get
				Return _Size
			End Get
			Set(Value As Size)
				_Size = Value
			End Set
		End Property
		
	End Class
#End Region

#Region "Overridden Events"
	''' <summary>
	''' Right button opens the settings dialog for the current edit level; left button toggles Mark
	''' with Ctrl, otherwise starts a move or resize.
	''' </summary>
	Protected Overrides  Sub OnMouseDown ( ByVal e As MouseEventArgs)
		If Editable Then
			If TextOnlyEditable Then
				If e.Button = System.Windows.Forms.MouseButtons.Right Then
					Dim oSettings As New SettingsText
					Dim oTabPage As TabPage = SelectedTab
					oSettings.TabPageText = oTabPage.Text
					' The dialog receives the selected index and page count; after the modal
					' ShowDialog returns, the edited values are copied back onto the page.
					Dim oPropertyViewer As PropertyViewer = New PropertyViewer(oSettings, SelectedIndex, TabPages.Count, oTabPage.Text)
					oPropertyViewer.ShowDialog
					oPropertyViewer.Dispose
					oTabPage.Text = oSettings.TabPageText
				End If
			Else
				If ReducedEditable Then
					If e.Button = System.Windows.Forms.MouseButtons.Right Then
						Dim oSettings As New SettingsReduced
						oSettings.Location = Me.Location
						oSettings.Size = Me.Size
						Dim oTabPage As TabPage = SelectedTab
						oSettings.TabPageText = oTabPage.Text
						Dim oPropertyViewer As PropertyViewer = New PropertyViewer(oSettings, SelectedIndex, TabPages.Count, oTabPage.Text)
						oPropertyViewer.ShowDialog
						oPropertyViewer.Dispose
						Me.Location = oSettings.Location
						Me.Size = oSettings.Size
						oTabPage.Text = oSettings.TabPageText
					End If
					
					If e.Button = System.Windows.Forms.MouseButtons.Left Then
						' Only Ctrl by itself matches; Ctrl together with Shift falls through to
						' move or resize.
						If ModifierKeys = Keys.Control Then
							If Mark Then
								Mark = false
							Else
								Mark = True
							End If
						Else
							oCursorOffset = e.Location
							' The edge flags come from the last hover pass in OnMouseMove, so
							' pressing within an edge zone starts a resize instead of a move.
							If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
								oActualSize = Me.Size
								bResizing = True
								bMoving = False
							Else
								' The cursor is saved before it is switched to SizeAll so that
								' OnMouseUp can restore it.
								oCursorStore = MyBase.Cursor
								MyBase.Cursor = Cursors.SizeAll
								bMoving = True
								bResizing = False
							End If
						End If
					End If
				Else
					If e.Button = System.Windows.Forms.MouseButtons.Right Then
						Dim oSettings As New Settings
						oSettings.Anchor = Me.Anchor
						oSettings.Location = Me.Location
						oSettings.Size = Me.Size
						oSettings.Code = Me.Code
						Dim oTabPage As TabPage = SelectedTab
						oSettings.TabPageText = oTabPage.Text
						Dim iSelectedIndex As Integer = SelectedIndex
						Dim oPropertyViewer As PropertyViewer = New PropertyViewer(oSettings, iSelectedIndex, TabPages.Count, oTabPage.Text)
						oPropertyViewer.ShowDialog
						Me.Anchor = oSettings.Anchor
						Me.Location = oSettings.Location
						Me.Size = oSettings.Size
						Me.Code = oSettings.Code
						' A new page is named by count: with 3 pages it becomes "TabPage4", and it
						' receives its own filling Frame like the constructor's pages.
						If oPropertyViewer.AddTabPage Then
							Dim oNewTabPage As TabPage = New TabPage
							oNewTabPage.Name = System.Guid.Empty.NewGuid.ToString
							oNewTabPage.Text = "TabPage" & (TabCount + 1).ToString
							TabPages.Add(oNewTabPage)
							Dim oFrame As Frame = New Frame(TabPages(TabCount - 1))
							oFrame.Dock = DockStyle.Fill
							TabPages(TabCount - 1).Refresh
						End If
						If oPropertyViewer.DeleteTabPage Then
							' The last page is never removed alone; deleting it removes the whole
							' control from its parent.
							If TabPages.Count > 1 Then
								TabPages.Remove(oTabPage)
							Else
								Me.Parent.Controls.Remove (Me)
							End If
						End If
						' Builds the new page order with the selected page moved. With pages
						' A,B,C,D, moving index 3 to index 1 yields A,D,B,C; moving index 0 to
						' index 2 yields B,C,A,D.
						If oPropertyViewer.ActualTabPageIndex <> iSelectedIndex Then
							Dim oTabPages As New List(Of TabPage)
							Try
								Dim i As Integer
								For i = 0 to TabPages.Count - 1
									If oPropertyViewer.ActualTabPageIndex < iSelectedIndex Then
										If i = oPropertyViewer.ActualTabPageIndex Then
											oTabPages.Add(oTabPage)
										End If
										If i <> iSelectedIndex Then oTabPages.Add(TabPages(i))
									Else
										If i <> iSelectedIndex Then oTabPages.Add(TabPages(i))
										If i = oPropertyViewer.ActualTabPageIndex Then
											oTabPages.Add(oTabPage)
										End If
									End If
								Next
							Catch
							End Try
							Try
								Dim i As Integer
								' All pages are removed back to front and then re-added in the new
								' order, because the collection has no move operation.
								For i = TabPages.Count - 1 to 0 Step -1
									TabPages.RemoveAt(i)
								Next
							Catch
							End Try
							Dim oNextTabPage As TabPage
							For Each oNextTabPage In oTabPages
								TabPages.Add(oNextTabPage)
							Next
						End If                        
						
						' The caption is applied after any reordering, and the page's Frame is
						' renamed to the page name plus "Main".
						oTabPage.Text = oSettings.TabPageText
						Try
							CType(oTabPage.Controls(0), Frame).Name = oTabPage.Name & "Main"
						Catch
						End Try
						' At most one clipboard action runs, checked in this order: copy control,
						' move control, copy selected page's Frame.
						If oPropertyViewer.Copy2Clipbopard Then
							CopyPasteControls.CopyControl2ClipBoard(Me)
						ElseIf oPropertyViewer.Move2Clipbopard Then
							CopyPasteControls.MoveControl2ClipBoard(Me)
						ElseIf oPropertyViewer.CopyTabPage2Clipbopard Then
							CopyPasteControls.CopyControl2ClipBoard(SelectedTab.Controls(0), False)
						End If
						' The dialog is disposed only after all its result flags have been read.
						oPropertyViewer.Dispose
					End If
					
					If e.Button = System.Windows.Forms.MouseButtons.Left Then
						If ModifierKeys = Keys.Control Then
							If Mark Then
								Mark = false
							Else
								Mark = True
							End If
						Else
							oCursorOffset = e.Location
							If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then
								oActualSize = Me.Size
								bResizing = True
								bMoving = False
							Else
								oCursorStore = MyBase.Cursor
								MyBase.Cursor = Cursors.SizeAll
								bMoving = True
								bResizing = False
							End If
						End If
					End If
				End If
			End If
		Else
			MyBase.OnMouseDown (e)
		End If
	End Sub
	
	Protected Overrides Sub OnMouseUp ( ByVal e As MouseEventArgs)
		If Editable Then
			If bMoving AndAlso FitToGrid Then
				' Snaps when a drag-move ends and FitToGrid is set. Writing
				' MyBase.Location here sets the position directly instead of going through the
				' shadowing Location setter.
				MyBase.Location = New Point(CInt(Location.X / FitToGridSize.X) * FitToGridSize.X, CInt(Location.Y / FitToGridSize.Y) * FitToGridSize.Y)
			End If
			' Clearing both flags ends the gesture, so later moves fall back to hover edge
			' detection.
			bMoving = False
			bResizing = False
			Me.Cursor = oCursorStore
		Else
			MyBase.OnMouseUp (e)
		End If
	End Sub
	
	Protected Overrides Sub OnMouseMove( ByVal e As MouseEventArgs)
		If Editable Then
			' Move: the pointer position is converted to parent coordinates minus the press
			' offset, keeping the grabbed point under the pointer. With a press at (12,5) and the
			' pointer at (200,100) in the parent, the location becomes (188,95).
			If bMoving And Not bResizing Then
				Me.SendToBack
				Dim oPoint As Point = Me.Parent.PointToClient( Cursor.Position )
				MyBase.Location = New Point(oPoint.X - oCursorOffset.X, oPoint.Y - oCursorOffset.Y)
			ElseIf bResizing Then
				Me.SendToBack
				If bLeftRightOnly Then
					If bLeftEdge Then
						' For the left edge, e.X is relative to the control's current left, which
						' moves each step, so the delta is applied step by step. Width shrinks by
						' as much as Left grows, keeping the right edge fixed; offset 2 and e.X 7
						' shift Left by 5 and shrink Width by 5.
						Me.Width = Me.Width - (e.X - oCursorOffset.X)
						Me.Left = Me.Left + (e.X - oCursorOffset.X)
					ElseIf bRightEdge Then
						' For the right edge, width is the start width plus travel since the
						' press: start 300, press at x 298, pointer at 320 gives 322.
						Me.Width = e.X - oCursorOffset.X + oActualSize.Width
					End If
				Else
					If bLeftEdge Then
						If bTopEdge Then
							Me.Width = Me.Width - (e.X - oCursorOffset.X)
							Me.Left = Me.Left + (e.X - oCursorOffset.X)
							Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
							Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
						ElseIf bBottomEdge Then
							Me.Width = Me.Width - (e.X - oCursorOffset.X)
							Me.Left = Me.Left + (e.X - oCursorOffset.X)
							Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
						Else
							Me.Width = Me.Width - (e.X - oCursorOffset.X)
							Me.Left = Me.Left + (e.X - oCursorOffset.X)
						End If
					ElseIf bRightEdge Then
						If bTopEdge Then
							Me.Width = e.X - oCursorOffset.X + oActualSize.Width
							Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
							Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
						ElseIf bBottomEdge Then
							Me.Width = e.X - oCursorOffset.X + oActualSize.Width
							Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
						Else
							Me.Width = e.X - oCursorOffset.X + oActualSize.Width
						End If
					Else
						If bTopEdge Then
							Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
							Me.Top = Me.Top + (e.Y - oCursorOffset.Y)
						ElseIf bBottomEdge Then
							Me.Height = e.Y - oCursorOffset.Y + oActualSize.Height
						End If
					End If
				End If
			Else
				' Hover pass: edge zones are 3 pixels at the left and top and 7 pixels at the
				' right and bottom. With Width 200, e.X 195 marks the right edge.
				Dim oPoint As New Point(e.X,e.Y)
				bLeftEdge = Abs(oPoint.X) <= 3
				bRightEdge = Abs(oPoint.X - Me.Width) <= 7
				bTopEdge = Abs(oPoint.Y) <= 3
				bBottomEdge = Abs(oPoint.Y - Me.Height) <= 7
				If bLeftRightOnly Then
					If bLeftEdge Then
						MyBase.Cursor = Cursors.SizeWE
					ElseIf bRightEdge Then
						MyBase.Cursor = Cursors.SizeWE
					Else
						MyBase.Cursor = Cursors.Default
					End If
				Else
					' Corners get diagonal cursors, plain sides get horizontal or vertical ones,
					' and the inside gets the default cursor.
					If bLeftEdge Then
						If bTopEdge Then
							MyBase.Cursor = Cursors.SizeNWSE
						ElseIf bBottomEdge Then
							MyBase.Cursor = Cursors.SizeNESW
						Else
							MyBase.Cursor = Cursors.SizeWE
						End If
					ElseIf bRightEdge Then
						If bTopEdge Then
							MyBase.Cursor = Cursors.SizeNESW
						ElseIf bBottomEdge Then
							MyBase.Cursor = Cursors.SizeNWSE
						Else
							MyBase.Cursor = Cursors.SizeWE
						End If
					ElseIf bTopEdge OrElse bBottomEdge Then
						MyBase.Cursor = Cursors.SizeNS
					Else
						MyBase.Cursor = Cursors.Default
					End If
				End If
			End If
		Else
			MyBase.OnMouseMove (e)
		End If
	End Sub
#End Region
End Class
