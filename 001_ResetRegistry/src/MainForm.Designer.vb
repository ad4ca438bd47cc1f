<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.btnDeleteRegEntry = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnDeleteRegEntry
        '
        Me.btnDeleteRegEntry.Location = New System.Drawing.Point(28, 25)
        Me.btnDeleteRegEntry.Name = "btnDeleteRegEntry"
        Me.btnDeleteRegEntry.Size = New System.Drawing.Size(117, 23)
        Me.btnDeleteRegEntry.TabIndex = 0
        Me.btnDeleteRegEntry.Text = "Delete COM Port"
        Me.btnDeleteRegEntry.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(170, 75)
        Me.Controls.Add(Me.btnDeleteRegEntry)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "MainForm"
        Me.Text = "Reset Registry"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDeleteRegEntry As Button
End Class
