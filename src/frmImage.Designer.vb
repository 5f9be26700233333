<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.picSig1 = New System.Windows.Forms.PictureBox
        Me.btnComplete = New System.Windows.Forms.Button
        Me.btnSign = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'picSig1
        '
        Me.picSig1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.picSig1.Location = New System.Drawing.Point(3, 180)
        Me.picSig1.Name = "picSig1"
        Me.picSig1.Size = New System.Drawing.Size(234, 85)
        '
        'btnComplete
        '
        Me.btnComplete.Location = New System.Drawing.Point(156, 154)
        Me.btnComplete.Name = "btnComplete"
        Me.btnComplete.Size = New System.Drawing.Size(72, 20)
        Me.btnComplete.TabIndex = 1
        Me.btnComplete.Text = "Complete"
        '
        'btnSign
        '
        Me.btnSign.Location = New System.Drawing.Point(3, 154)
        Me.btnSign.Name = "btnSign"
        Me.btnSign.Size = New System.Drawing.Size(72, 20)
        Me.btnSign.TabIndex = 2
        Me.btnSign.Text = "Sign"
        '
        'frmImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.btnSign)
        Me.Controls.Add(Me.btnComplete)
        Me.Controls.Add(Me.picSig1)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmImage"
        Me.Text = "frmImage"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picSig1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnComplete As System.Windows.Forms.Button
    Friend WithEvents btnSign As System.Windows.Forms.Button
End Class
