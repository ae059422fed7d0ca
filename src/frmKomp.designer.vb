<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKomp
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKomp))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.pMaster = New System.Windows.Forms.Panel()
        Me.BtnOnlineSupport = New System.Windows.Forms.Button()
        Me.btnExportPruef = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnWartung = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 105)
        Me.Panel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(457, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(403, 35)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Wartungs- und Export-Tool"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DimGray
        Me.Panel2.Controls.Add(Me.BtnOnlineSupport)
        Me.Panel2.Controls.Add(Me.lblInfo)
        Me.Panel2.Controls.Add(Me.btnExportPruef)
        Me.Panel2.Controls.Add(Me.btnExport)
        Me.Panel2.Controls.Add(Me.btnWartung)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 105)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(218, 581)
        Me.Panel2.TabIndex = 1
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.lblInfo.Location = New System.Drawing.Point(21, 559)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(39, 13)
        Me.lblInfo.TabIndex = 3
        Me.lblInfo.Text = "Label1"
        '
        'pMaster
        '
        Me.pMaster.AutoSize = True
        Me.pMaster.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pMaster.BackColor = System.Drawing.Color.Transparent
        Me.pMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMaster.Location = New System.Drawing.Point(218, 105)
        Me.pMaster.Name = "pMaster"
        Me.pMaster.Size = New System.Drawing.Size(790, 581)
        Me.pMaster.TabIndex = 2
        '
        'BtnOnlineSupport
        '
        Me.BtnOnlineSupport.AutoEllipsis = True
        Me.BtnOnlineSupport.BackColor = System.Drawing.Color.DimGray
        Me.BtnOnlineSupport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnOnlineSupport.CausesValidation = False
        Me.BtnOnlineSupport.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BtnOnlineSupport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.BtnOnlineSupport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOnlineSupport.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOnlineSupport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnOnlineSupport.Image = My.Resources.Resources.Online_Support_32
        Me.BtnOnlineSupport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnOnlineSupport.Location = New System.Drawing.Point(24, 154)
        Me.BtnOnlineSupport.Name = "BtnOnlineSupport"
        Me.BtnOnlineSupport.Size = New System.Drawing.Size(175, 96)
        Me.BtnOnlineSupport.TabIndex = 4
        Me.BtnOnlineSupport.Text = "Fernwartung"
        Me.BtnOnlineSupport.UseVisualStyleBackColor = False
        '
        'btnExportPruef
        '
        Me.btnExportPruef.AutoEllipsis = True
        Me.btnExportPruef.BackColor = System.Drawing.Color.DimGray
        Me.btnExportPruef.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExportPruef.CausesValidation = False
        Me.btnExportPruef.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnExportPruef.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnExportPruef.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.btnExportPruef.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportPruef.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportPruef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnExportPruef.Image = My.Resources.Resources.Complaint_32
        Me.btnExportPruef.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExportPruef.Location = New System.Drawing.Point(24, 394)
        Me.btnExportPruef.Name = "btnExportPruef"
        Me.btnExportPruef.Size = New System.Drawing.Size(175, 96)
        Me.btnExportPruef.TabIndex = 2
        Me.btnExportPruef.Text = "Export Betriebsprüfung"
        Me.btnExportPruef.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExportPruef.UseVisualStyleBackColor = False
        '
        'btnExport
        '
        Me.btnExport.AutoEllipsis = True
        Me.btnExport.BackColor = System.Drawing.Color.DimGray
        Me.btnExport.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExport.CausesValidation = False
        Me.btnExport.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnExport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnExport.Image = My.Resources.Resources.Database_Save_32
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExport.Location = New System.Drawing.Point(24, 273)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(175, 96)
        Me.btnExport.TabIndex = 1
        Me.btnExport.Text = "Export Tresordatenbank"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'btnWartung
        '
        Me.btnWartung.AutoEllipsis = True
        Me.btnWartung.BackColor = System.Drawing.Color.DimGray
        Me.btnWartung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnWartung.CausesValidation = False
        Me.btnWartung.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnWartung.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.btnWartung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWartung.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWartung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnWartung.Image = My.Resources.Resources.Access_32
        Me.btnWartung.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWartung.Location = New System.Drawing.Point(24, 33)
        Me.btnWartung.Name = "btnWartung"
        Me.btnWartung.Size = New System.Drawing.Size(175, 96)
        Me.btnWartung.TabIndex = 0
        Me.btnWartung.Text = "DB-Wartung"
        Me.btnWartung.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.Schriftzug_ZalveLio_White
        Me.PictureBox3.Location = New System.Drawing.Point(24, 23)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(256, 40)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 4
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.No
        Me.PictureBox2.Image = My.Resources.Resources.Performance_64
        Me.PictureBox2.Location = New System.Drawing.Point(901, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.No
        Me.PictureBox1.Image = My.Resources.Resources.SQL_64
        Me.PictureBox1.Location = New System.Drawing.Point(373, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'frmKomp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(1008, 686)
        Me.Controls.Add(Me.pMaster)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmKomp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CashPro 7 - Datenbank Wartung und Export"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pMaster As System.Windows.Forms.Panel
    Friend WithEvents btnWartung As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents btnExportPruef As Button
    Friend WithEvents lblInfo As Label
    Friend WithEvents BtnOnlineSupport As Button
End Class
