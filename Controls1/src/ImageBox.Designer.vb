Partial Class ImageBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picImageBox = New Controls1.ImageBoxSelect()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        CType(Me.picImageBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picImageBox
        '
        Me.picImageBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picImageBox.Inverse = False
        Me.picImageBox.Location = New System.Drawing.Point(0, 0)
        Me.picImageBox.Name = "picImageBox"
        Me.picImageBox.SelectRectangle = False
        Me.picImageBox.Size = New System.Drawing.Size(150, 150)
        Me.picImageBox.TabIndex = 0
        Me.picImageBox.TabStop = False
        '
        'ImageBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.picImageBox)
        Me.DoubleBuffered = True
        Me.Name = "ImageBox"
        CType(Me.picImageBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picImageBox As ImageBoxSelect
    Friend WithEvents hpHelp As HelpProvider

End Class
