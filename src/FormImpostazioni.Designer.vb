<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormImpostazioni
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GrbConnection = New System.Windows.Forms.GroupBox()
        Me.RdbSerial = New System.Windows.Forms.RadioButton()
        Me.RdbNetwork = New System.Windows.Forms.RadioButton()
        Me.DataGridScale = New System.Windows.Forms.DataGridView()
        Me.ColumnScale = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnCom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnProgram = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColumnExpansion = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.LblPort = New System.Windows.Forms.Label()
        Me.NumPort = New System.Windows.Forms.NumericUpDown()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.GrbConnection.SuspendLayout()
        CType(Me.DataGridScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrbConnection
        '
        Me.GrbConnection.Controls.Add(Me.RdbSerial)
        Me.GrbConnection.Controls.Add(Me.RdbNetwork)
        Me.GrbConnection.Location = New System.Drawing.Point(12, 12)
        Me.GrbConnection.Name = "GrbConnection"
        Me.GrbConnection.Size = New System.Drawing.Size(250, 50)
        Me.GrbConnection.TabIndex = 0
        Me.GrbConnection.TabStop = False
        Me.GrbConnection.Text = "Modalità di connessione"
        '
        'RdbSerial
        '
        Me.RdbSerial.AutoSize = True
        Me.RdbSerial.Location = New System.Drawing.Point(15, 20)
        Me.RdbSerial.Name = "RdbSerial"
        Me.RdbSerial.Size = New System.Drawing.Size(80, 17)
        Me.RdbSerial.TabIndex = 0
        Me.RdbSerial.Text = "Seriale"
        '
        'RdbNetwork
        '
        Me.RdbNetwork.AutoSize = True
        Me.RdbNetwork.Location = New System.Drawing.Point(130, 20)
        Me.RdbNetwork.Name = "RdbNetwork"
        Me.RdbNetwork.Size = New System.Drawing.Size(80, 17)
        Me.RdbNetwork.TabIndex = 1
        Me.RdbNetwork.Text = "Rete TCP/IP"
        '
        'DataGridScale
        '
        Me.DataGridScale.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridScale.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridScale.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnScale, Me.ColumnCom, Me.ColumnAddress, Me.ColumnProgram, Me.ColumnExpansion})
        Me.DataGridScale.Location = New System.Drawing.Point(12, 75)
        Me.DataGridScale.Name = "DataGridScale"
        Me.DataGridScale.Size = New System.Drawing.Size(610, 200)
        Me.DataGridScale.TabIndex = 1
        '
        'ColumnScale
        '
        Me.ColumnScale.HeaderText = "Bilancia"
        Me.ColumnScale.Name = "ColumnScale"
        '
        'ColumnCom
        '
        Me.ColumnCom.HeaderText = "Porta seriale"
        Me.ColumnCom.Name = "ColumnCom"
        '
        'ColumnAddress
        '
        Me.ColumnAddress.HeaderText = "Indirizzo IP"
        Me.ColumnAddress.Name = "ColumnAddress"
        '
        'ColumnProgram
        '
        Me.ColumnProgram.HeaderText = "Programma"
        Me.ColumnProgram.Name = "ColumnProgram"
        '
        'ColumnExpansion
        '
        Me.ColumnExpansion.HeaderText = "Espansione"
        Me.ColumnExpansion.Name = "ColumnExpansion"
        Me.ColumnExpansion.ToolTipText = "Espansione a 28 righe di descrizione"
        '
        'LblPort
        '
        Me.LblPort.AutoSize = True
        Me.LblPort.Location = New System.Drawing.Point(12, 293)
        Me.LblPort.Name = "LblPort"
        Me.LblPort.Size = New System.Drawing.Size(60, 13)
        Me.LblPort.TabIndex = 2
        Me.LblPort.Text = "Porta TCP"
        '
        'NumPort
        '
        Me.NumPort.Location = New System.Drawing.Point(90, 290)
        Me.NumPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumPort.Name = "NumPort"
        Me.NumPort.Size = New System.Drawing.Size(80, 20)
        Me.NumPort.TabIndex = 3
        Me.NumPort.Value = New Decimal(New Integer() {2101, 0, 0, 0})
        '
        'BtnOk
        '
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(538, 285)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(84, 30)
        Me.BtnOk.TabIndex = 4
        Me.BtnOk.Text = "OK"
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(440, 285)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(84, 30)
        Me.BtnCancel.TabIndex = 5
        Me.BtnCancel.Text = "Annulla"
        '
        'FormImpostazioni
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(634, 327)
        Me.Controls.Add(Me.GrbConnection)
        Me.Controls.Add(Me.DataGridScale)
        Me.Controls.Add(Me.LblPort)
        Me.Controls.Add(Me.NumPort)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormImpostazioni"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impostazioni"
        Me.GrbConnection.ResumeLayout(False)
        Me.GrbConnection.PerformLayout()
        CType(Me.DataGridScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrbConnection As System.Windows.Forms.GroupBox
    Friend WithEvents RdbSerial As System.Windows.Forms.RadioButton
    Friend WithEvents RdbNetwork As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridScale As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnScale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnCom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnProgram As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnExpansion As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LblPort As System.Windows.Forms.Label
    Friend WithEvents NumPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button

End Class
