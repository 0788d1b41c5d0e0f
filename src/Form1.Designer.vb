<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button_help = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataTab = New System.Windows.Forms.DataGridView()
        Me.Faktor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Minert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Maxert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ertmost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_FOpen = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button_Calc = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_exit = New System.Windows.Forms.Button()
        Me.Megnyitas_ablak = New System.Windows.Forms.OpenFileDialog()
        Me.Butt_GoAuto = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_help
        '
        Me.Button_help.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_help.Location = New System.Drawing.Point(278, 427)
        Me.Button_help.Name = "Button_help"
        Me.Button_help.Size = New System.Drawing.Size(75, 23)
        Me.Button_help.TabIndex = 0
        Me.Button_help.Text = "Súgó"
        Me.Button_help.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataTab)
        Me.GroupBox1.Controls.Add(Me.Button_FOpen)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Button_Calc)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(465, 395)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Egyedi mérés szimulációja"
        '
        'DataTab
        '
        Me.DataTab.AllowUserToAddRows = False
        Me.DataTab.AllowUserToDeleteRows = False
        Me.DataTab.AllowUserToResizeColumns = False
        Me.DataTab.AllowUserToResizeRows = False
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataTab.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DataTab.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataTab.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Faktor, Me.Minert, Me.Maxert, Me.Ertmost})
        Me.DataTab.Location = New System.Drawing.Point(9, 55)
        Me.DataTab.Name = "DataTab"
        Me.DataTab.RowHeadersVisible = False
        Me.DataTab.Size = New System.Drawing.Size(449, 189)
        Me.DataTab.TabIndex = 5
        '
        'Faktor
        '
        Me.Faktor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Faktor.DefaultCellStyle = DataGridViewCellStyle11
        Me.Faktor.HeaderText = "Faktor"
        Me.Faktor.Name = "Faktor"
        Me.Faktor.ReadOnly = True
        Me.Faktor.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Faktor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Faktor.Width = 110
        '
        'Minert
        '
        Me.Minert.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Minert.DefaultCellStyle = DataGridViewCellStyle12
        Me.Minert.HeaderText = "Minimum értéke"
        Me.Minert.Name = "Minert"
        Me.Minert.ReadOnly = True
        Me.Minert.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Minert.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Minert.Width = 110
        '
        'Maxert
        '
        Me.Maxert.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Maxert.DefaultCellStyle = DataGridViewCellStyle13
        Me.Maxert.HeaderText = "Maximum értéke"
        Me.Maxert.Name = "Maxert"
        Me.Maxert.ReadOnly = True
        Me.Maxert.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Maxert.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Maxert.Width = 110
        '
        'Ertmost
        '
        Me.Ertmost.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ertmost.DefaultCellStyle = DataGridViewCellStyle14
        Me.Ertmost.HeaderText = "Aktuális értéke"
        Me.Ertmost.Name = "Ertmost"
        Me.Ertmost.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Ertmost.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ertmost.Width = 110
        '
        'Button_FOpen
        '
        Me.Button_FOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FOpen.Location = New System.Drawing.Point(327, 342)
        Me.Button_FOpen.Name = "Button_FOpen"
        Me.Button_FOpen.Size = New System.Drawing.Size(132, 29)
        Me.Button_FOpen.TabIndex = 4
        Me.Button_FOpen.Text = "Fájl megnyitása"
        Me.Button_FOpen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 350)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(271, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Fájl létrehozásához kattintson a Fájl megnyitása gombra!"
        '
        'Button_Calc
        '
        Me.Button_Calc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Calc.Image = CType(resources.GetObject("Button_Calc.Image"), System.Drawing.Image)
        Me.Button_Calc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_Calc.Location = New System.Drawing.Point(327, 266)
        Me.Button_Calc.Name = "Button_Calc"
        Me.Button_Calc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Calc.Size = New System.Drawing.Size(132, 59)
        Me.Button_Calc.TabIndex = 2
        Me.Button_Calc.Text = "Számol"
        Me.Button_Calc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button_Calc.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 266)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(289, 59)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Eredmény"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(135, 24)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(148, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "A kísérlet eredménye:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "A bemenő adatok táblázata:"
        '
        'Button_exit
        '
        Me.Button_exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_exit.Location = New System.Drawing.Point(386, 427)
        Me.Button_exit.Name = "Button_exit"
        Me.Button_exit.Size = New System.Drawing.Size(75, 23)
        Me.Button_exit.TabIndex = 4
        Me.Button_exit.Text = "Kilép"
        Me.Button_exit.UseVisualStyleBackColor = True
        '
        'Megnyitas_ablak
        '
        Me.Megnyitas_ablak.FileName = "OpenFileDialog1"
        Me.Megnyitas_ablak.Filter = "STATISTICA adat fájl (*.sta)|*.sta"
        '
        'Butt_GoAuto
        '
        Me.Butt_GoAuto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Butt_GoAuto.Location = New System.Drawing.Point(21, 427)
        Me.Butt_GoAuto.Name = "Butt_GoAuto"
        Me.Butt_GoAuto.Size = New System.Drawing.Size(182, 23)
        Me.Butt_GoAuto.TabIndex = 5
        Me.Butt_GoAuto.Text = "Váltás automatikus mérési módba"
        Me.Butt_GoAuto.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 462)
        Me.Controls.Add(Me.Butt_GoAuto)
        Me.Controls.Add(Me.Button_exit)
        Me.Controls.Add(Me.Button_help)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Kísérletek szimulációja"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_help As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_exit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button_Calc As System.Windows.Forms.Button
    Friend WithEvents Button_FOpen As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataTab As System.Windows.Forms.DataGridView
    Friend WithEvents Faktor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Minert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Maxert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ertmost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Megnyitas_ablak As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Butt_GoAuto As System.Windows.Forms.Button

End Class
