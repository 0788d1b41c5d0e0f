<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aut_Measure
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
        Me.Butt_MeasStart = New System.Windows.Forms.Button()
        Me.Butt_AutOpen = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.File_Name = New System.Windows.Forms.TextBox()
        Me.Butt_help = New System.Windows.Forms.Button()
        Me.Butt_Exit = New System.Windows.Forms.Button()
        Me.OpenFile_Aut = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Butt_MeasStart
        '
        Me.Butt_MeasStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_MeasStart.Location = New System.Drawing.Point(183, 123)
        Me.Butt_MeasStart.Name = "Butt_MeasStart"
        Me.Butt_MeasStart.Size = New System.Drawing.Size(89, 35)
        Me.Butt_MeasStart.TabIndex = 0
        Me.Butt_MeasStart.Text = "Indítás!"
        Me.Butt_MeasStart.UseVisualStyleBackColor = True
        '
        'Butt_AutOpen
        '
        Me.Butt_AutOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_AutOpen.Location = New System.Drawing.Point(12, 12)
        Me.Butt_AutOpen.Name = "Butt_AutOpen"
        Me.Butt_AutOpen.Size = New System.Drawing.Size(91, 34)
        Me.Butt_AutOpen.TabIndex = 1
        Me.Butt_AutOpen.Text = "Fájl megnyitása"
        Me.Butt_AutOpen.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.File_Name)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(260, 53)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "A jelenleg megnyitott fájl:"
        '
        'File_Name
        '
        Me.File_Name.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.File_Name.Location = New System.Drawing.Point(9, 19)
        Me.File_Name.Name = "File_Name"
        Me.File_Name.ReadOnly = True
        Me.File_Name.Size = New System.Drawing.Size(245, 20)
        Me.File_Name.TabIndex = 0
        '
        'Butt_help
        '
        Me.Butt_help.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_help.Location = New System.Drawing.Point(12, 123)
        Me.Butt_help.Name = "Butt_help"
        Me.Butt_help.Size = New System.Drawing.Size(122, 35)
        Me.Butt_help.TabIndex = 4
        Me.Butt_help.Text = "Input fájl specifikációi"
        Me.Butt_help.UseVisualStyleBackColor = True
        '
        'Butt_Exit
        '
        Me.Butt_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_Exit.Location = New System.Drawing.Point(183, 11)
        Me.Butt_Exit.Name = "Butt_Exit"
        Me.Butt_Exit.Size = New System.Drawing.Size(89, 35)
        Me.Butt_Exit.TabIndex = 5
        Me.Butt_Exit.Text = "Bezárás"
        Me.Butt_Exit.UseVisualStyleBackColor = True
        '
        'OpenFile_Aut
        '
        Me.OpenFile_Aut.Filter = "STATISTICA adat fájl (*.sta)|*.sta"
        '
        'Aut_Measure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 172)
        Me.Controls.Add(Me.Butt_Exit)
        Me.Controls.Add(Me.Butt_help)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Butt_AutOpen)
        Me.Controls.Add(Me.Butt_MeasStart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Aut_Measure"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Automatikus mérés"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Butt_MeasStart As System.Windows.Forms.Button
    Friend WithEvents Butt_AutOpen As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents File_Name As System.Windows.Forms.TextBox
    Friend WithEvents Butt_help As System.Windows.Forms.Button
    Friend WithEvents Butt_Exit As System.Windows.Forms.Button
    Friend WithEvents OpenFile_Aut As System.Windows.Forms.OpenFileDialog
End Class
