<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.Butt_OK = New System.Windows.Forms.Button()
        Me.HelpText = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Butt_OK
        '
        Me.Butt_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_OK.Location = New System.Drawing.Point(256, 252)
        Me.Butt_OK.Name = "Butt_OK"
        Me.Butt_OK.Size = New System.Drawing.Size(85, 34)
        Me.Butt_OK.TabIndex = 0
        Me.Butt_OK.Text = "OK"
        Me.Butt_OK.UseVisualStyleBackColor = True
        '
        'HelpText
        '
        Me.HelpText.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.HelpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.HelpText.Location = New System.Drawing.Point(18, 19)
        Me.HelpText.Multiline = True
        Me.HelpText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpText.Name = "HelpText"
        Me.HelpText.ReadOnly = True
        Me.HelpText.Size = New System.Drawing.Size(323, 227)
        Me.HelpText.TabIndex = 3
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(353, 294)
        Me.Controls.Add(Me.HelpText)
        Me.Controls.Add(Me.Butt_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Súgó"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Butt_OK As System.Windows.Forms.Button
    Friend WithEvents HelpText As System.Windows.Forms.TextBox
End Class
