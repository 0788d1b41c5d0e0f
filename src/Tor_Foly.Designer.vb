<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tor_Foly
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
        Me.Kerdes = New System.Windows.Forms.Label()
        Me.Butt_Folytat = New System.Windows.Forms.Button()
        Me.Butt_Torol = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Kerdes
        '
        Me.Kerdes.Location = New System.Drawing.Point(12, 12)
        Me.Kerdes.Name = "Kerdes"
        Me.Kerdes.Size = New System.Drawing.Size(260, 40)
        Me.Kerdes.TabIndex = 2
        Me.Kerdes.Text = "A fájl már létezik. Hozzáírja az új méréseket a korábbi adatokhoz, vagy törli azokat?"
        '
        'Butt_Folytat
        '
        Me.Butt_Folytat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_Folytat.Location = New System.Drawing.Point(12, 60)
        Me.Butt_Folytat.Name = "Butt_Folytat"
        Me.Butt_Folytat.Size = New System.Drawing.Size(120, 34)
        Me.Butt_Folytat.TabIndex = 0
        Me.Butt_Folytat.Text = "Hozzáírás"
        Me.Butt_Folytat.UseVisualStyleBackColor = True
        '
        'Butt_Torol
        '
        Me.Butt_Torol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_Torol.Location = New System.Drawing.Point(152, 60)
        Me.Butt_Torol.Name = "Butt_Torol"
        Me.Butt_Torol.Size = New System.Drawing.Size(120, 34)
        Me.Butt_Torol.TabIndex = 1
        Me.Butt_Torol.Text = "Korábbi adatok törlése"
        Me.Butt_Torol.UseVisualStyleBackColor = True
        '
        'Tor_Foly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 106)
        Me.Controls.Add(Me.Butt_Torol)
        Me.Controls.Add(Me.Butt_Folytat)
        Me.Controls.Add(Me.Kerdes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Tor_Foly"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Létező fájl"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Kerdes As System.Windows.Forms.Label
    Friend WithEvents Butt_Folytat As System.Windows.Forms.Button
    Friend WithEvents Butt_Torol As System.Windows.Forms.Button
End Class
