<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTrasmissione
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormTrasmissione))
        Me.TimerShow = New System.Windows.Forms.Timer(Me.components)
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.GrbMain = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LblRecord = New System.Windows.Forms.Label()
        Me.LblDescrTransmission = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LblDescrTime = New System.Windows.Forms.Label()
        Me.LblTime = New System.Windows.Forms.Label()
        Me.LblPercentBar = New System.Windows.Forms.Label()
        Me.LblDescrBar = New System.Windows.Forms.Label()
        Me.LblDescrComplete = New System.Windows.Forms.Label()
        Me.TlpBar = New System.Windows.Forms.TableLayoutPanel()
        Me.LblTickBar = New System.Windows.Forms.Label()
        Me.LblBar = New System.Windows.Forms.Label()
        Me.TlpSubBar = New System.Windows.Forms.TableLayoutPanel()
        Me.LblSubBar = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.PnlMain.SuspendLayout()
        Me.GrbMain.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TlpBar.SuspendLayout()
        Me.TlpSubBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerShow
        '
        Me.TimerShow.Enabled = True
        Me.TimerShow.Interval = 10
        '
        'PnlMain
        '
        Me.PnlMain.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PnlMain.Controls.Add(Me.BtnClose)
        Me.PnlMain.Controls.Add(Me.GrbMain)
        Me.PnlMain.Controls.Add(Me.BtnOk)
        Me.PnlMain.Location = New System.Drawing.Point(57, 135)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(700, 270)
        Me.PnlMain.TabIndex = 5
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.BackgroundImage = My.Resources.Resources.WhiteCloseButton
        Me.BtnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnClose.FlatAppearance.BorderSize = 0
        Me.BtnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Location = New System.Drawing.Point(670, 32)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(24, 24)
        Me.BtnClose.TabIndex = 1
        Me.BtnClose.TabStop = False
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'GrbMain
        '
        Me.GrbMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrbMain.Controls.Add(Me.TableLayoutPanel2)
        Me.GrbMain.Controls.Add(Me.TableLayoutPanel1)
        Me.GrbMain.Controls.Add(Me.TlpBar)
        Me.GrbMain.Controls.Add(Me.TlpSubBar)
        Me.GrbMain.Location = New System.Drawing.Point(3, 40)
        Me.GrbMain.Name = "GrbMain"
        Me.GrbMain.Size = New System.Drawing.Size(678, 227)
        Me.GrbMain.TabIndex = 2
        Me.GrbMain.TabStop = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.LblRecord, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblDescrTransmission, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(20, 130)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(645, 25)
        Me.TableLayoutPanel2.TabIndex = 14
        '
        'LblRecord
        '
        Me.LblRecord.AutoSize = True
        Me.LblRecord.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRecord.ForeColor = System.Drawing.Color.White
        Me.LblRecord.Location = New System.Drawing.Point(13, 0)
        Me.LblRecord.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LblRecord.Name = "LblRecord"
        Me.LblRecord.Size = New System.Drawing.Size(63, 17)
        Me.LblRecord.TabIndex = 7
        Me.LblRecord.Text = "Prodotto"
        '
        'LblDescrTransmission
        '
        Me.LblDescrTransmission.AutoEllipsis = True
        Me.LblDescrTransmission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDescrTransmission.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescrTransmission.ForeColor = System.Drawing.Color.White
        Me.LblDescrTransmission.Location = New System.Drawing.Point(76, 0)
        Me.LblDescrTransmission.Margin = New System.Windows.Forms.Padding(0)
        Me.LblDescrTransmission.Name = "LblDescrTransmission"
        Me.LblDescrTransmission.Size = New System.Drawing.Size(569, 25)
        Me.LblDescrTransmission.TabIndex = 10
        Me.LblDescrTransmission.Text = "in corso..."
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.LblDescrTime, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblTime, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblPercentBar, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblDescrBar, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LblDescrComplete, 3, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(20, 40)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(645, 25)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'LblDescrTime
        '
        Me.LblDescrTime.AutoSize = True
        Me.LblDescrTime.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescrTime.ForeColor = System.Drawing.Color.White
        Me.LblDescrTime.Location = New System.Drawing.Point(450, 0)
        Me.LblDescrTime.Margin = New System.Windows.Forms.Padding(0)
        Me.LblDescrTime.Name = "LblDescrTime"
        Me.LblDescrTime.Size = New System.Drawing.Size(185, 17)
        Me.LblDescrTime.TabIndex = 4
        Me.LblDescrTime.Text = "al termine dell'operazione..."
        '
        'LblTime
        '
        Me.LblTime.AutoSize = True
        Me.LblTime.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTime.ForeColor = System.Drawing.Color.White
        Me.LblTime.Location = New System.Drawing.Point(371, 0)
        Me.LblTime.Margin = New System.Windows.Forms.Padding(0)
        Me.LblTime.Name = "LblTime"
        Me.LblTime.Size = New System.Drawing.Size(79, 17)
        Me.LblTime.TabIndex = 9
        Me.LblTime.Text = "10 secondi"
        Me.LblTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPercentBar
        '
        Me.LblPercentBar.AutoSize = True
        Me.LblPercentBar.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPercentBar.ForeColor = System.Drawing.Color.White
        Me.LblPercentBar.Location = New System.Drawing.Point(149, 0)
        Me.LblPercentBar.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPercentBar.Name = "LblPercentBar"
        Me.LblPercentBar.Size = New System.Drawing.Size(45, 17)
        Me.LblPercentBar.TabIndex = 9
        Me.LblPercentBar.Text = "100%"
        Me.LblPercentBar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDescrBar
        '
        Me.LblDescrBar.AutoSize = True
        Me.LblDescrBar.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescrBar.ForeColor = System.Drawing.Color.White
        Me.LblDescrBar.Location = New System.Drawing.Point(10, 0)
        Me.LblDescrBar.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.LblDescrBar.Name = "LblDescrBar"
        Me.LblDescrBar.Size = New System.Drawing.Size(136, 17)
        Me.LblDescrBar.TabIndex = 4
        Me.LblDescrBar.Text = "Stato complessivo :"
        '
        'LblDescrComplete
        '
        Me.LblDescrComplete.AutoEllipsis = True
        Me.LblDescrComplete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDescrComplete.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescrComplete.ForeColor = System.Drawing.Color.White
        Me.LblDescrComplete.Location = New System.Drawing.Point(194, 0)
        Me.LblDescrComplete.Margin = New System.Windows.Forms.Padding(0)
        Me.LblDescrComplete.Name = "LblDescrComplete"
        Me.LblDescrComplete.Size = New System.Drawing.Size(177, 25)
        Me.LblDescrComplete.TabIndex = 10
        Me.LblDescrComplete.Text = "completato..."
        '
        'TlpBar
        '
        Me.TlpBar.ColumnCount = 3
        Me.TlpBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TlpBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TlpBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpBar.Controls.Add(Me.LblTickBar, 2, 0)
        Me.TlpBar.Controls.Add(Me.LblBar, 1, 0)
        Me.TlpBar.Location = New System.Drawing.Point(20, 70)
        Me.TlpBar.Name = "TlpBar"
        Me.TlpBar.RowCount = 1
        Me.TlpBar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpBar.Size = New System.Drawing.Size(645, 25)
        Me.TlpBar.TabIndex = 11
        '
        'LblTickBar
        '
        Me.LblTickBar.AutoSize = True
        Me.LblTickBar.Font = New System.Drawing.Font("Courier New", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTickBar.ForeColor = System.Drawing.Color.White
        Me.LblTickBar.Location = New System.Drawing.Point(718, 1)
        Me.LblTickBar.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.LblTickBar.Name = "LblTickBar"
        Me.LblTickBar.Size = New System.Drawing.Size(23, 23)
        Me.LblTickBar.TabIndex = 1
        Me.LblTickBar.Text = "/"
        '
        'LblBar
        '
        Me.LblBar.AutoSize = True
        Me.LblBar.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBar.ForeColor = System.Drawing.Color.White
        Me.LblBar.Location = New System.Drawing.Point(10, 3)
        Me.LblBar.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.LblBar.Name = "LblBar"
        Me.LblBar.Size = New System.Drawing.Size(708, 16)
        Me.LblBar.TabIndex = 0
        Me.LblBar.Text = "================================================================================" & _
            "===================="
        '
        'TlpSubBar
        '
        Me.TlpSubBar.ColumnCount = 3
        Me.TlpSubBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TlpSubBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TlpSubBar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpSubBar.Controls.Add(Me.LblSubBar, 1, 0)
        Me.TlpSubBar.Location = New System.Drawing.Point(20, 160)
        Me.TlpSubBar.Name = "TlpSubBar"
        Me.TlpSubBar.RowCount = 1
        Me.TlpSubBar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSubBar.Size = New System.Drawing.Size(645, 25)
        Me.TlpSubBar.TabIndex = 12
        '
        'LblSubBar
        '
        Me.LblSubBar.AutoSize = True
        Me.LblSubBar.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSubBar.ForeColor = System.Drawing.Color.White
        Me.LblSubBar.Location = New System.Drawing.Point(10, 3)
        Me.LblSubBar.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.LblSubBar.Name = "LblSubBar"
        Me.LblSubBar.Size = New System.Drawing.Size(708, 16)
        Me.LblSubBar.TabIndex = 0
        Me.LblSubBar.Text = "================================================================================" & _
            "===================="
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.BackgroundImage = My.Resources.Resources.WhiteCloseButton
        Me.BtnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnOk.FlatAppearance.BorderSize = 0
        Me.BtnOk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Location = New System.Drawing.Point(670, 32)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(24, 24)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'FormTrasmissione
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.CancelButton = Me.BtnClose
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormTrasmissione"
        Me.Opacity = 0R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Trasmissione Dati"
        Me.PnlMain.ResumeLayout(False)
        Me.GrbMain.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TlpBar.ResumeLayout(False)
        Me.TlpBar.PerformLayout()
        Me.TlpSubBar.ResumeLayout(False)
        Me.TlpSubBar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TimerShow As System.Windows.Forms.Timer
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents GrbMain As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblRecord As System.Windows.Forms.Label
    Friend WithEvents LblDescrTransmission As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblDescrTime As System.Windows.Forms.Label
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents LblPercentBar As System.Windows.Forms.Label
    Friend WithEvents LblDescrBar As System.Windows.Forms.Label
    Friend WithEvents LblDescrComplete As System.Windows.Forms.Label
    Friend WithEvents TlpBar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblTickBar As System.Windows.Forms.Label
    Friend WithEvents LblBar As System.Windows.Forms.Label
    Friend WithEvents TlpSubBar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblSubBar As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
End Class
