<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Support_Engine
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Support_Engine))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SuppBrowser1 = New System.Windows.Forms.WebBrowser
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SuppBrowser1)
        Me.SplitContainer1.Size = New System.Drawing.Size(784, 579)
        Me.SplitContainer1.SplitterDistance = 69
        Me.SplitContainer1.SplitterIncrement = 1
        Me.SplitContainer1.TabIndex = 0
        '
        'SuppBrowser1
        '
        Me.SuppBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuppBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.SuppBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.SuppBrowser1.Name = "SuppBrowser1"
        Me.SuppBrowser1.Size = New System.Drawing.Size(711, 579)
        Me.SuppBrowser1.TabIndex = 0
        Me.SuppBrowser1.Url = New System.Uri("https://www.support-vendor.example/support/index.php", System.UriKind.Absolute)
        '
        'Support_Engine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 579)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Support_Engine"
        Me.Text = "Support"
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SuppBrowser1 As System.Windows.Forms.WebBrowser
End Class
