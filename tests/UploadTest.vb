<Collection("Programma")>
Public Class UploadTest
    Private ReadOnly server As ServerFtp
    Private ReadOnly pdf As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "busta.pdf")

    Public Sub New(ByVal server As ServerFtp)
        Me.server = server
    End Sub

    ''' <summary>Sceglie Marzo e il file nella finestra principale aperta dal login, preme "Upload PDF" e restituisce il titolo del messaggio mostrato, se c'è.</summary>
    Private Function Carica(ByVal file As String) As String
        Dim f = My.MyProject.Forms.frmMain
        f.cmbMese.SelectedItem = "Marzo"
        f.txtFile.Text = file
        Return ChiudiDialogo(AddressOf f.btnUpload.PerformClick)
    End Function

    <Theory>
    <InlineData("medicibase", "PASSWORD_PLACEHOLDER_2", "rbMedici", "bustepaga_medicibase")>
    <InlineData("veterinari", "PASSWORD_PLACEHOLDER_4", "rbVeterinari", "bustepaga_veterinari")>
    Public Sub UploadEConversione(ByVal utente As String, ByVal password As String, ByVal categoria As String, ByVal cartella As String)
        Dim mese As String = Path.Combine(server.Radice, "public_html", "admin", cartella, "Marzo-" & Date.Today.Year)
        ' La seconda volta la cartella del mese esiste già e l'upload va avanti lo stesso, e una copia
        ' rimasta da un'esecuzione interrotta non prende il posto del PDF scelto.
        For volta As Integer = 1 To 2
            File.Delete(server.RegistroBrowser)
            If volta = 2 Then File.WriteAllText(Path.Combine(Application.StartupPath, "busta.pdf"), "copia rimasta")
            Accedi(utente, password, categoria)
            Dim f = My.MyProject.Forms.frmMain
            Assert.Null(Carica(pdf))
            Assert.Equal("Processo di Upload e Conversione effettuato ...", f.lblStato.Text)
            Assert.True(f.IsDisposed)
            Dim caricato = File.ReadAllBytes(Path.Combine(mese, "busta.pdf"))
            ' Medici base carica l'uscita di pdftk con il nome originale, gli altri il PDF così com'è.
            Assert.Equal(utente <> "medicibase", caricato.SequenceEqual(File.ReadAllBytes(pdf)))
            Assert.StartsWith("%PDF", Text.Encoding.ASCII.GetString(caricato))
            Assert.Equal("Busta paga di prova", File.ReadAllText(Path.Combine(mese, "convertito.txt")).Trim())
            ' Il browser parte senza che il programma lo aspetti.
            For attesa As Integer = 1 To 50
                If File.Exists(server.RegistroBrowser) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal("http://www.staffportal.example/index.php?mod=dipendenti", File.ReadAllText(server.RegistroBrowser).Trim())
            For Each temporaneo In {"convertito.txt", "pdftotext.exe", "pdftk.exe", "libiconv2.dll", "medicibase11012013.pdf", "busta.pdf"}
                Assert.False(File.Exists(Path.Combine(Application.StartupPath, temporaneo)), temporaneo)
            Next
            File.Delete(Path.Combine(mese, "busta.pdf"))
            File.Delete(Path.Combine(mese, "convertito.txt"))
        Next
    End Sub

    <Fact>
    Public Sub UploadSenzaAccessoRifiutato()
        tipoBusta = 0
        Dim f = My.MyProject.Forms.frmMain
        f.Show()
        Dim prima = Directory.GetFileSystemEntries(server.Radice, "*", SearchOption.AllDirectories)
        Assert.NotNull(Carica(pdf))
        Assert.Equal(prima, Directory.GetFileSystemEntries(server.Radice, "*", SearchOption.AllDirectories))
        Assert.True(f.btnUpload.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub ConversioneNonRiuscitaLasciaLaFinestraAperta()
        Dim nonPdf As String = server.Radice & ".nonpdf"
        File.WriteAllText(nonPdf, "non è un PDF")
        Accedi("veterinari", "PASSWORD_PLACEHOLDER_4", "rbVeterinari")
        Dim f = My.MyProject.Forms.frmMain
        Assert.NotNull(Carica(nonPdf))
        ' Il file è caricato, pdftotext non lo converte: niente convertito.txt e la finestra resta aperta.
        Dim mese As String = Path.Combine(server.Radice, "public_html", "admin", "bustepaga_veterinari", "Marzo-" & Date.Today.Year)
        Assert.True(File.Exists(Path.Combine(mese, Path.GetFileName(nonPdf))))
        Assert.False(File.Exists(Path.Combine(mese, "convertito.txt")))
        Assert.False(f.IsDisposed)
        Assert.True(f.btnUpload.Enabled)
        For Each temporaneo In {"convertito.txt", "pdftotext.exe", Path.GetFileName(nonPdf)}
            Assert.False(File.Exists(Path.Combine(Application.StartupPath, temporaneo)), temporaneo)
        Next
        f.Close()
        File.Delete(nonPdf)
    End Sub
End Class
