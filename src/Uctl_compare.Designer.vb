<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uctl_compare
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGView = New System.Windows.Forms.DataGridView()
        Me.DateiName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateiPfad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.btnUnzip = New System.Windows.Forms.Button()
        Me.btnRepair = New System.Windows.Forms.Button()
        Me.btnCompare = New System.Windows.Forms.Button()
        Me.btnFileDialog = New System.Windows.Forms.Button()
        Me.btnAutoSearch = New System.Windows.Forms.Button()
        CType(Me.DGView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGView
        '
        Me.DGView.AllowUserToAddRows = False
        Me.DGView.AllowUserToDeleteRows = False
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.DGView.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DGView.ColumnHeadersHeight = 25
        Me.DGView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateiName, Me.DateiPfad})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGView.DefaultCellStyle = DataGridViewCellStyle21
        Me.DGView.Location = New System.Drawing.Point(16, 32)
        Me.DGView.MultiSelect = False
        Me.DGView.Name = "DGView"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGView.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.DGView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGView.Size = New System.Drawing.Size(559, 229)
        Me.DGView.TabIndex = 0
        '
        'DateiName
        '
        Me.DateiName.HeaderText = "Datei-Name"
        Me.DateiName.Name = "DateiName"
        Me.DateiName.ReadOnly = True
        Me.DateiName.Width = 170
        '
        'DateiPfad
        '
        Me.DateiPfad.HeaderText = "Datei-Pfad"
        Me.DateiPfad.Name = "DateiPfad"
        Me.DateiPfad.Width = 300
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(13, 283)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Wartungsinformationen:"
        '
        'txtMessage
        '
        Me.txtMessage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMessage.Enabled = False
        Me.txtMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtMessage.Location = New System.Drawing.Point(16, 300)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(559, 228)
        Me.txtMessage.TabIndex = 6
        '
        'btnUnzip
        '
        Me.btnUnzip.AutoEllipsis = True
        Me.btnUnzip.BackColor = System.Drawing.Color.Gray
        Me.btnUnzip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUnzip.CausesValidation = False
        Me.btnUnzip.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnUnzip.FlatAppearance.BorderSize = 0
        Me.btnUnzip.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.btnUnzip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUnzip.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnUnzip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnUnzip.Image = Global.Cashpro7_DBKomp.My.Resources.Resources.Database_Save_321
        Me.btnUnzip.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUnzip.Location = New System.Drawing.Point(604, 467)
        Me.btnUnzip.Name = "btnUnzip"
        Me.btnUnzip.Size = New System.Drawing.Size(170, 61)
        Me.btnUnzip.TabIndex = 8
        Me.btnUnzip.Text = "ZIP - Entpacken"
        Me.btnUnzip.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUnzip.UseVisualStyleBackColor = False
        '
        'btnRepair
        '
        Me.btnRepair.BackColor = System.Drawing.Color.Gray
        Me.btnRepair.Enabled = False
        Me.btnRepair.FlatAppearance.BorderSize = 0
        Me.btnRepair.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.btnRepair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRepair.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnRepair.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRepair.Image = Global.Cashpro7_DBKomp.My.Resources.Resources.Access_32
        Me.btnRepair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRepair.Location = New System.Drawing.Point(604, 189)
        Me.btnRepair.Name = "btnRepair"
        Me.btnRepair.Size = New System.Drawing.Size(170, 61)
        Me.btnRepair.TabIndex = 7
        Me.btnRepair.Text = "MDB-Reparatur"
        Me.btnRepair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRepair.UseVisualStyleBackColor = False
        '
        'btnCompare
        '
        Me.btnCompare.BackColor = System.Drawing.Color.Gray
        Me.btnCompare.Enabled = False
        Me.btnCompare.FlatAppearance.BorderSize = 0
        Me.btnCompare.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.btnCompare.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCompare.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCompare.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnCompare.Image = Global.Cashpro7_DBKomp.My.Resources.Resources.Database_Config_32
        Me.btnCompare.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCompare.Location = New System.Drawing.Point(604, 111)
        Me.btnCompare.Name = "btnCompare"
        Me.btnCompare.Size = New System.Drawing.Size(170, 61)
        Me.btnCompare.TabIndex = 4
        Me.btnCompare.Text = "Alle Reparieren"
        Me.btnCompare.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCompare.UseVisualStyleBackColor = False
        '
        'btnFileDialog
        '
        Me.btnFileDialog.AutoSize = True
        Me.btnFileDialog.BackColor = System.Drawing.Color.Gray
        Me.btnFileDialog.FlatAppearance.BorderSize = 0
        Me.btnFileDialog.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.btnFileDialog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFileDialog.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnFileDialog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFileDialog.Image = Global.Cashpro7_DBKomp.My.Resources.Resources.Folder_Database_32
        Me.btnFileDialog.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFileDialog.Location = New System.Drawing.Point(604, 265)
        Me.btnFileDialog.Name = "btnFileDialog"
        Me.btnFileDialog.Size = New System.Drawing.Size(170, 61)
        Me.btnFileDialog.TabIndex = 3
        Me.btnFileDialog.Text = "Manuell hinzufügen"
        Me.btnFileDialog.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFileDialog.UseVisualStyleBackColor = False
        '
        'btnAutoSearch
        '
        Me.btnAutoSearch.BackColor = System.Drawing.Color.Gray
        Me.btnAutoSearch.FlatAppearance.BorderSize = 0
        Me.btnAutoSearch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.btnAutoSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAutoSearch.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnAutoSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnAutoSearch.Image = Global.Cashpro7_DBKomp.My.Resources.Resources.Database_Search_32
        Me.btnAutoSearch.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAutoSearch.Location = New System.Drawing.Point(604, 32)
        Me.btnAutoSearch.Name = "btnAutoSearch"
        Me.btnAutoSearch.Size = New System.Drawing.Size(170, 61)
        Me.btnAutoSearch.TabIndex = 2
        Me.btnAutoSearch.Text = "Auto-Suche"
        Me.btnAutoSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAutoSearch.UseVisualStyleBackColor = False
        '
        'Uctl_compare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.btnUnzip)
        Me.Controls.Add(Me.btnRepair)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCompare)
        Me.Controls.Add(Me.btnFileDialog)
        Me.Controls.Add(Me.btnAutoSearch)
        Me.Controls.Add(Me.DGView)
        Me.Name = "uctl_compare"
        Me.Size = New System.Drawing.Size(777, 531)
        CType(Me.DGView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DGView As DataGridView
    Friend WithEvents btnAutoSearch As Button
    Friend WithEvents btnFileDialog As Button
    Friend WithEvents btnCompare As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txtMessage As TextBox
    Friend WithEvents btnRepair As Button
    Friend WithEvents DateiName As DataGridViewTextBoxColumn
    Friend WithEvents DateiPfad As DataGridViewTextBoxColumn
    Friend WithEvents btnUnzip As Button
End Class
