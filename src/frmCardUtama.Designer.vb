<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCardUtama
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.lblCardMember = New System.Windows.Forms.Label
        Me.txtCardMember = New System.Windows.Forms.TextBox
        Me.btnMember = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblCardMember
        '
        Me.lblCardMember.AutoSize = True
        Me.lblCardMember.Location = New System.Drawing.Point(12, 15)
        Me.lblCardMember.Name = "lblCardMember"
        Me.lblCardMember.Size = New System.Drawing.Size(59, 13)
        Me.lblCardMember.TabIndex = 0
        Me.lblCardMember.Text = "No Member"
        '
        'txtCardMember
        '
        Me.txtCardMember.Location = New System.Drawing.Point(90, 12)
        Me.txtCardMember.Name = "txtCardMember"
        Me.txtCardMember.Size = New System.Drawing.Size(150, 20)
        Me.txtCardMember.TabIndex = 1
        '
        'btnMember
        '
        Me.btnMember.Location = New System.Drawing.Point(246, 10)
        Me.btnMember.Name = "btnMember"
        Me.btnMember.Size = New System.Drawing.Size(75, 23)
        Me.btnMember.TabIndex = 2
        Me.btnMember.Text = "&Member..."
        Me.btnMember.UseVisualStyleBackColor = True
        '
        'frmCardUtama
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(333, 45)
        Me.Controls.Add(Me.btnMember)
        Me.Controls.Add(Me.txtCardMember)
        Me.Controls.Add(Me.lblCardMember)
        Me.Name = "frmCardUtama"
        Me.Text = "Kartu Member"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCardMember As System.Windows.Forms.Label
    Friend WithEvents txtCardMember As System.Windows.Forms.TextBox
    Friend WithEvents btnMember As System.Windows.Forms.Button
End Class
