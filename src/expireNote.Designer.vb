<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class expireNote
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(expireNote))
        Me.daysleft = New System.Windows.Forms.Label
        Me.timestamp_reg = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.gs_btn = New System.Windows.Forms.Button
        Me.activate_btn = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'daysleft
        '
        Me.daysleft.AutoSize = True
        Me.daysleft.Font = New System.Drawing.Font("Impact", 54.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.daysleft.ForeColor = System.Drawing.Color.Red
        Me.daysleft.Location = New System.Drawing.Point(9, 56)
        Me.daysleft.Name = "daysleft"
        Me.daysleft.Size = New System.Drawing.Size(68, 91)
        Me.daysleft.TabIndex = 0
        Me.daysleft.Text = "7"
        '
        'timestamp_reg
        '
        Me.timestamp_reg.AutoSize = True
        Me.timestamp_reg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.timestamp_reg.Location = New System.Drawing.Point(16, 235)
        Me.timestamp_reg.MaximumSize = New System.Drawing.Size(250, 0)
        Me.timestamp_reg.MinimumSize = New System.Drawing.Size(250, 0)
        Me.timestamp_reg.Name = "timestamp_reg"
        Me.timestamp_reg.Size = New System.Drawing.Size(250, 25)
        Me.timestamp_reg.TabIndex = 1
        Me.timestamp_reg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 222)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Registration Date:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(69, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(203, 31)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Days from now."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(-4, 2)
        Me.Label4.MaximumSize = New System.Drawing.Size(280, 0)
        Me.Label4.MinimumSize = New System.Drawing.Size(300, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(300, 62)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "This trial account is set to expire:"
        '
        'gs_btn
        '
        Me.gs_btn.Location = New System.Drawing.Point(8, 153)
        Me.gs_btn.Name = "gs_btn"
        Me.gs_btn.Size = New System.Drawing.Size(130, 23)
        Me.gs_btn.TabIndex = 5
        Me.gs_btn.Text = "View ""Getting Started"""
        Me.gs_btn.UseVisualStyleBackColor = True
        '
        'activate_btn
        '
        Me.activate_btn.Location = New System.Drawing.Point(144, 153)
        Me.activate_btn.Name = "activate_btn"
        Me.activate_btn.Size = New System.Drawing.Size(128, 23)
        Me.activate_btn.TabIndex = 6
        Me.activate_btn.Text = "Activate Paid Account"
        Me.activate_btn.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(144, 183)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(128, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Continue on Trial"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 183)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(130, 23)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Contact Support"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'expireNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 264)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.activate_btn)
        Me.Controls.Add(Me.gs_btn)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.timestamp_reg)
        Me.Controls.Add(Me.daysleft)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "expireNote"
        Me.Text = "exipireNote"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents daysleft As System.Windows.Forms.Label
    Friend WithEvents timestamp_reg As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents gs_btn As System.Windows.Forms.Button
    Friend WithEvents activate_btn As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
