<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.btnok = New System.Windows.Forms.Button
        Me.btncancel = New System.Windows.Forms.Button
        Me.rbnshowballs = New System.Windows.Forms.RadioButton
        Me.rbnshowovers = New System.Windows.Forms.RadioButton
        Me.chkshowpreviews = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'btnok
        '
        Me.btnok.Location = New System.Drawing.Point(12, 58)
        Me.btnok.Name = "btnok"
        Me.btnok.Size = New System.Drawing.Size(75, 23)
        Me.btnok.TabIndex = 2
        Me.btnok.Text = "OK"
        Me.btnok.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.Location = New System.Drawing.Point(93, 58)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(75, 23)
        Me.btncancel.TabIndex = 3
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'rbnshowballs
        '
        Me.rbnshowballs.AutoSize = True
        Me.rbnshowballs.Location = New System.Drawing.Point(93, 12)
        Me.rbnshowballs.Name = "rbnshowballs"
        Me.rbnshowballs.Size = New System.Drawing.Size(47, 17)
        Me.rbnshowballs.TabIndex = 4
        Me.rbnshowballs.TabStop = True
        Me.rbnshowballs.Text = "Balls"
        Me.rbnshowballs.UseVisualStyleBackColor = True
        '
        'rbnshowovers
        '
        Me.rbnshowovers.AutoSize = True
        Me.rbnshowovers.Location = New System.Drawing.Point(12, 12)
        Me.rbnshowovers.Name = "rbnshowovers"
        Me.rbnshowovers.Size = New System.Drawing.Size(53, 17)
        Me.rbnshowovers.TabIndex = 5
        Me.rbnshowovers.TabStop = True
        Me.rbnshowovers.Text = "Overs"
        Me.rbnshowovers.UseVisualStyleBackColor = True
        '
        'chkshowpreviews
        '
        Me.chkshowpreviews.AutoSize = True
        Me.chkshowpreviews.Location = New System.Drawing.Point(12, 35)
        Me.chkshowpreviews.Name = "chkshowpreviews"
        Me.chkshowpreviews.Size = New System.Drawing.Size(148, 17)
        Me.chkshowpreviews.TabIndex = 6
        Me.chkshowpreviews.Text = "Show bat/face previews?"
        Me.chkshowpreviews.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(177, 89)
        Me.Controls.Add(Me.chkshowpreviews)
        Me.Controls.Add(Me.rbnshowovers)
        Me.Controls.Add(Me.rbnshowballs)
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.btnok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnok As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents rbnshowballs As System.Windows.Forms.RadioButton
    Friend WithEvents rbnshowovers As System.Windows.Forms.RadioButton
    Friend WithEvents chkshowpreviews As System.Windows.Forms.CheckBox
End Class
