<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.pbUpload = New System.Windows.Forms.ProgressBar()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.btnScegli = New System.Windows.Forms.Button()
        Me.od = New System.Windows.Forms.OpenFileDialog()
        Me.cmbMese = New System.Windows.Forms.ComboBox()
        Me.cmbAnno = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblStato = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnUpload
        '
        Me.btnUpload.Enabled = False
        Me.btnUpload.Location = New System.Drawing.Point(509, 62)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(122, 21)
        Me.btnUpload.TabIndex = 0
        Me.btnUpload.Text = "Upload PDF"
        Me.btnUpload.UseVisualStyleBackColor = True
        '
        'pbUpload
        '
        Me.pbUpload.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbUpload.Location = New System.Drawing.Point(0, 94)
        Me.pbUpload.Name = "pbUpload"
        Me.pbUpload.Size = New System.Drawing.Size(643, 13)
        Me.pbUpload.TabIndex = 1
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(276, 26)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.ReadOnly = True
        Me.txtFile.Size = New System.Drawing.Size(287, 20)
        Me.txtFile.TabIndex = 2
        '
        'btnScegli
        '
        Me.btnScegli.Location = New System.Drawing.Point(569, 25)
        Me.btnScegli.Name = "btnScegli"
        Me.btnScegli.Size = New System.Drawing.Size(62, 21)
        Me.btnScegli.TabIndex = 3
        Me.btnScegli.Text = "Scegli"
        Me.btnScegli.UseVisualStyleBackColor = True
        '
        'od
        '
        Me.od.Filter = "File PDF (*.pdf)|*.pdf"
        '
        'cmbMese
        '
        Me.cmbMese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMese.FormattingEnabled = True
        Me.cmbMese.Items.AddRange(New Object() {"Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre", "Tredicesima", "Ritenuta"})
        Me.cmbMese.Location = New System.Drawing.Point(12, 25)
        Me.cmbMese.Name = "cmbMese"
        Me.cmbMese.Size = New System.Drawing.Size(120, 21)
        Me.cmbMese.TabIndex = 4
        '
        'cmbAnno
        '
        Me.cmbAnno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnno.FormattingEnabled = True
        Me.cmbAnno.Location = New System.Drawing.Point(138, 26)
        Me.cmbAnno.Name = "cmbAnno"
        Me.cmbAnno.Size = New System.Drawing.Size(120, 21)
        Me.cmbAnno.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Mese:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(138, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Anno:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Stato: "
        '
        'lblStato
        '
        Me.lblStato.AutoSize = True
        Me.lblStato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStato.Location = New System.Drawing.Point(63, 66)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(0, 13)
        Me.lblStato.TabIndex = 9
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(643, 107)
        Me.Controls.Add(Me.lblStato)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbAnno)
        Me.Controls.Add(Me.cmbMese)
        Me.Controls.Add(Me.btnScegli)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.pbUpload)
        Me.Controls.Add(Me.btnUpload)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Uploader e Convertitore Buste Paga - by Zeltrin"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents pbUpload As System.Windows.Forms.ProgressBar
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnScegli As System.Windows.Forms.Button
    Friend WithEvents od As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmbMese As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAnno As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblStato As System.Windows.Forms.Label

End Class
