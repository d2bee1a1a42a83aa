''' <summary>
''' Shows the Controls1 controls on one form. The panel on the left is in edit mode: its context
''' menu (right click) adds controls at the mouse, and those can be moved, resized, copied, cut
''' and pasted. The right side holds one of each other control, outside edit mode.
''' </summary>
Public Class ExampleForm
    Inherits Form

    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New ExampleForm)
    End Sub

    Public Sub New()
        Text = "Controls1"
        Size = New Size(900, 620)

        Dim oPanel As New Controls1.Panel(Me)
        oPanel.Location = New Point(10, 10)
        oPanel.Size = New Size(380, 560)
        Dim oToggleSwitch As New Controls1.ToggleSwitch(oPanel)
        oToggleSwitch.Text = "ToggleSwitch"
        oToggleSwitch.Location = New Point(20, 23)
        Dim oNumericUpDown As New Controls1.NumericUpDown(oPanel)
        oNumericUpDown.Location = New Point(20, 69)

        Dim nTop As Integer = 10
        Dim nLeft As Integer = 410
        For Each oControl As Control In New Control() {
                New Controls1.Label With {.Name = "Label1", .Text = "Label"},
                New Controls1.DataField With {.Name = "DataField1", .Text = "DataField"},
                New Controls1.ComboBox With {.Name = "ComboBox1", .Text = "ComboBox"},
                New Controls1.CheckBox With {.Name = "CheckBox1", .Text = "CheckBox"},
                New Controls1.RadioButton With {.Name = "RadioButton1", .Text = "RadioButton"},
                New Controls1.ToggleSwitch With {.Name = "ToggleSwitch1", .Text = "ToggleSwitch"},
                New Controls1.PushButton With {.Name = "PushButton1", .Text = "PushButton"},
                New Controls1.NumericUpDown With {.Name = "NumericUpDown1"},
                New Controls1.DateTimePicker With {.Name = "DateTimePicker1"},
                New Controls1.MaskedTextBox With {.Name = "MaskedTextBox1"},
                New Controls1.ListBox With {.Name = "ListBox1"},
                New Controls1.CheckedListBox With {.Name = "CheckedListBox1"},
                New Controls1.TreeView With {.Name = "TreeView1"},
                New Controls1.TabControl With {.Name = "TabControl1"},
                New Controls1.DataGridView With {.Name = "DataGridView1"},
                New Controls1.ImageBox With {.Name = "ImageBox1"},
                New Controls1.RichTextBoxPrintCtrl With {.Name = "RichTextBoxPrintCtrl1"}}
            If oControl.Height > 60 Then oControl.Height = 60
            If nTop + oControl.Height > 540 Then nTop = 10 : nLeft += 240
            oControl.Location = New Point(nLeft, nTop)
            oControl.Width = 220
            Controls.Add(oControl)
            nTop += oControl.Height + 4
        Next
        Controls.Add(New Controls1.Statusbar With {.Name = "Statusbar1", .Dock = DockStyle.Bottom})
    End Sub

End Class
