<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageBoxOld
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.vsScrollBar = New System.Windows.Forms.VScrollBar()
        Me.hsScrollBar = New System.Windows.Forms.HScrollBar()
        Me.picPicture = New Controls1.ImageBoxSelect()
        CType(Me.picPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'vsScrollBar
        '
        Me.vsScrollBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vsScrollBar.Location = New System.Drawing.Point(200, 0)
        Me.vsScrollBar.Name = "vsScrollBar"
        Me.vsScrollBar.Size = New System.Drawing.Size(17, 179)
        Me.vsScrollBar.TabIndex = 0
        '
        'hsScrollBar
        '
        Me.hsScrollBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hsScrollBar.Location = New System.Drawing.Point(0, 179)
        Me.hsScrollBar.Name = "hsScrollBar"
        Me.hsScrollBar.Size = New System.Drawing.Size(201, 17)
        Me.hsScrollBar.TabIndex = 1
        '
        'picPicture
        '
        Me.picPicture.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPicture.Location = New System.Drawing.Point(0, 0)
        Me.picPicture.Name = "picPicture"
        Me.picPicture.SelectRectangle = False
        Me.picPicture.Size = New System.Drawing.Size(201, 179)
        Me.picPicture.TabIndex = 2
        Me.picPicture.TabStop = False
        '
        'ImageBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.picPicture)
        Me.Controls.Add(Me.hsScrollBar)
        Me.Controls.Add(Me.vsScrollBar)
        Me.Name = "ImageBox"
        Me.Size = New System.Drawing.Size(217, 197)
        CType(Me.picPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents vsScrollBar As System.Windows.Forms.VScrollBar
    Friend WithEvents hsScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents picPicture As ImageBoxSelect

End Class
