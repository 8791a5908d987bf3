Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class connectorStrings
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(connectorStrings))
		Me.mainName = New System.Windows.Forms.TextBox
		Me.mainKey = New System.Windows.Forms.TextBox
		Me.SuspendLayout()
		'
		'mainName
		'
		Me.mainName.Location = New System.Drawing.Point(15, 13)
		Me.mainName.Name = "mainName"
		Me.mainName.Size = New System.Drawing.Size(183, 20)
		Me.mainName.TabIndex = 0
		'
		'mainKey
		'
		Me.mainKey.Location = New System.Drawing.Point(15, 43)
		Me.mainKey.Name = "mainKey"
		Me.mainKey.Size = New System.Drawing.Size(183, 20)
		Me.mainKey.TabIndex = 1
		'
		'connectorStrings
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(219, 84)
		Me.Controls.Add(Me.mainKey)
		Me.Controls.Add(Me.mainName)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "connectorStrings"
		Me.Text = "connectorStrings"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents mainName As System.Windows.Forms.TextBox
	Friend WithEvents mainKey As System.Windows.Forms.TextBox
End Class
