<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctl_tableexport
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDatenbank = New System.Windows.Forms.TextBox()
        Me.btnFileDialog = New System.Windows.Forms.Button()
        Me.btnTabellenExport = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(13, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Datenbank:"
        '
        'txtDatenbank
        '
        Me.txtDatenbank.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDatenbank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDatenbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatenbank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtDatenbank.Location = New System.Drawing.Point(16, 32)
        Me.txtDatenbank.Name = "txtDatenbank"
        Me.txtDatenbank.Size = New System.Drawing.Size(559, 21)
        Me.txtDatenbank.TabIndex = 1
        '
        'btnFileDialog
        '
        Me.btnFileDialog.BackColor = System.Drawing.Color.Gray
        Me.btnFileDialog.FlatAppearance.BorderSize = 0
        Me.btnFileDialog.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.btnFileDialog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFileDialog.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnFileDialog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFileDialog.Image = Global.Cashpro7_DBKomp.My.Resources.Resources.Folder_Database_32
        Me.btnFileDialog.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFileDialog.Location = New System.Drawing.Point(604, 32)
        Me.btnFileDialog.Name = "btnFileDialog"
        Me.btnFileDialog.Size = New System.Drawing.Size(170, 61)
        Me.btnFileDialog.TabIndex = 2
        Me.btnFileDialog.Text = "Datenbank auswählen"
        Me.btnFileDialog.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFileDialog.UseVisualStyleBackColor = False
        '
        'btnTabellenExport
        '
        Me.btnTabellenExport.BackColor = System.Drawing.Color.Gray
        Me.btnTabellenExport.FlatAppearance.BorderSize = 0
        Me.btnTabellenExport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.btnTabellenExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTabellenExport.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnTabellenExport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnTabellenExport.Image = Global.Cashpro7_DBKomp.My.Resources.Resources.Database_Save_32
        Me.btnTabellenExport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTabellenExport.Location = New System.Drawing.Point(604, 111)
        Me.btnTabellenExport.Name = "btnTabellenExport"
        Me.btnTabellenExport.Size = New System.Drawing.Size(170, 61)
        Me.btnTabellenExport.TabIndex = 3
        Me.btnTabellenExport.Text = "Tabellen exportieren"
        Me.btnTabellenExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTabellenExport.UseVisualStyleBackColor = False
        '
        'uctl_tableexport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.btnTabellenExport)
        Me.Controls.Add(Me.btnFileDialog)
        Me.Controls.Add(Me.txtDatenbank)
        Me.Controls.Add(Me.Label1)
        Me.Name = "uctl_tableexport"
        Me.Size = New System.Drawing.Size(777, 531)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtDatenbank As TextBox
    Friend WithEvents btnFileDialog As Button
    Friend WithEvents btnTabellenExport As Button
End Class
