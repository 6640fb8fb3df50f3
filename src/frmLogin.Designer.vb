<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPass = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnEntra = New System.Windows.Forms.Button
        Me.rb118 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.rbMedici = New System.Windows.Forms.RadioButton
        Me.rbSpecialisti = New System.Windows.Forms.RadioButton
        Me.rbVeterinari = New System.Windows.Forms.RadioButton
        Me.rbServizi = New System.Windows.Forms.RadioButton
        Me.rbSuem = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(12, 38)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(272, 20)
        Me.txtUser.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Nome Utente:"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(12, 102)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(272, 20)
        Me.txtPass.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Password:"
        '
        'btnEntra
        '
        Me.btnEntra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEntra.Location = New System.Drawing.Point(72, 320)
        Me.btnEntra.Name = "btnEntra"
        Me.btnEntra.Size = New System.Drawing.Size(138, 26)
        Me.btnEntra.TabIndex = 3
        Me.btnEntra.Text = "Effettua l'accesso"
        Me.btnEntra.UseVisualStyleBackColor = True
        '
        'rb118
        '
        Me.rb118.AutoSize = True
        Me.rb118.Checked = True
        Me.rb118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb118.ForeColor = System.Drawing.Color.DarkRed
        Me.rb118.Location = New System.Drawing.Point(31, 177)
        Me.rb118.Name = "rb118"
        Me.rb118.Size = New System.Drawing.Size(160, 17)
        Me.rb118.TabIndex = 2
        Me.rb118.Text = "Guardia Medica e Suem 118"
        Me.rb118.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(12, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(270, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Seleziona che tipo di busta paga vuoi inserire:"
        '
        'rbMedici
        '
        Me.rbMedici.AutoSize = True
        Me.rbMedici.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMedici.ForeColor = System.Drawing.Color.DarkRed
        Me.rbMedici.Location = New System.Drawing.Point(31, 200)
        Me.rbMedici.Name = "rbMedici"
        Me.rbMedici.Size = New System.Drawing.Size(202, 17)
        Me.rbMedici.TabIndex = 2
        Me.rbMedici.Text = "Medici di medicina generale e pediatri"
        Me.rbMedici.UseVisualStyleBackColor = True
        '
        'rbSpecialisti
        '
        Me.rbSpecialisti.AutoSize = True
        Me.rbSpecialisti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSpecialisti.ForeColor = System.Drawing.Color.DarkRed
        Me.rbSpecialisti.Location = New System.Drawing.Point(31, 223)
        Me.rbSpecialisti.Name = "rbSpecialisti"
        Me.rbSpecialisti.Size = New System.Drawing.Size(234, 17)
        Me.rbSpecialisti.TabIndex = 2
        Me.rbSpecialisti.Text = "Medici specialisti ambulatoriali convenzionati"
        Me.rbSpecialisti.UseVisualStyleBackColor = True
        '
        'rbVeterinari
        '
        Me.rbVeterinari.AutoSize = True
        Me.rbVeterinari.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbVeterinari.ForeColor = System.Drawing.Color.DarkRed
        Me.rbVeterinari.Location = New System.Drawing.Point(31, 246)
        Me.rbVeterinari.Name = "rbVeterinari"
        Me.rbVeterinari.Size = New System.Drawing.Size(102, 17)
        Me.rbVeterinari.TabIndex = 2
        Me.rbVeterinari.Text = "Medici veterinari"
        Me.rbVeterinari.UseVisualStyleBackColor = True
        '
        'rbServizi
        '
        Me.rbServizi.AutoSize = True
        Me.rbServizi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbServizi.ForeColor = System.Drawing.Color.DarkRed
        Me.rbServizi.Location = New System.Drawing.Point(31, 269)
        Me.rbServizi.Name = "rbServizi"
        Me.rbServizi.Size = New System.Drawing.Size(117, 17)
        Me.rbServizi.TabIndex = 2
        Me.rbServizi.Text = "Medicina dei servizi"
        Me.rbServizi.UseVisualStyleBackColor = True
        '
        'rbSuem
        '
        Me.rbSuem.AutoSize = True
        Me.rbSuem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSuem.ForeColor = System.Drawing.Color.DarkRed
        Me.rbSuem.Location = New System.Drawing.Point(31, 292)
        Me.rbSuem.Name = "rbSuem"
        Me.rbSuem.Size = New System.Drawing.Size(73, 17)
        Me.rbSuem.TabIndex = 2
        Me.rbSuem.Text = "Suem 118"
        Me.rbSuem.UseVisualStyleBackColor = True
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(296, 365)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.rbServizi)
        Me.Controls.Add(Me.rbVeterinari)
        Me.Controls.Add(Me.rbSpecialisti)
        Me.Controls.Add(Me.rbMedici)
        Me.Controls.Add(Me.rbSuem)
        Me.Controls.Add(Me.rb118)
        Me.Controls.Add(Me.btnEntra)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.txtUser)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Effettua l'accesso"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnEntra As System.Windows.Forms.Button
    Friend WithEvents rb118 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbMedici As System.Windows.Forms.RadioButton
    Friend WithEvents rbSpecialisti As System.Windows.Forms.RadioButton
    Friend WithEvents rbVeterinari As System.Windows.Forms.RadioButton
    Friend WithEvents rbServizi As System.Windows.Forms.RadioButton
    Friend WithEvents rbSuem As System.Windows.Forms.RadioButton
End Class
