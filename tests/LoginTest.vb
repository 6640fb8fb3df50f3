''' <summary>
''' Tests that drive frmLogin and frmMain through the Accedi and ChiudiDialogo helpers, checking the
''' shared tipoBusta value and which windows stay open or are disposed. Every class in the
''' "Programma" collection shares one ServerFtp fixture, and xUnit runs them one after another, so
''' the shared default frmMain and tipoBusta are never touched by two tests at once.
''' </summary>
<Collection("Programma")>
Public Class LoginTest

    <Fact>
    Public Sub AccessoCorrettoImpostaLaCategoriaEApreLaFinestraPrincipale()
        ' Starting from 0 means the value 3 can only come from this login.
        tipoBusta = 0
        Dim login = Accedi("specialisti", "PASSWORD_PLACEHOLDER_3", "rbSpecialisti")
        Assert.Equal(3, tipoBusta)
        Assert.True(login.IsDisposed)
        Assert.True(My.MyProject.Forms.frmMain.Visible)
        ' Closing the default instance lets My.Forms hand the next test a new window.
        My.MyProject.Forms.frmMain.Close()
    End Sub

    <Theory>
    <InlineData("specialisti", "sbagliata", "rbSpecialisti")>
    <InlineData("specialisti", "PASSWORD_PLACEHOLDER_3", "rbVeterinari")>
    Public Sub AccessoErratoLasciaTuttoComEra(ByVal utente As String, ByVal password As String, ByVal categoria As String)
        ' With 5 as a sentinel, any write by a failed login shows at the assertion below.
        tipoBusta = 5
        Dim login As frmLogin = Nothing
        ' A failed login shows a modal message that would block PerformClick, so ChiudiDialogo
        ' closes it and returns its caption.
        Dim titolo = ChiudiDialogo(Sub() login = Accedi(utente, password, categoria))
        Assert.Equal("Errore Login", titolo)
        Assert.Equal(5, tipoBusta)
        Assert.True(login.Visible)
        login.Close()
    End Sub

    <Fact>
    Public Sub FinestraPrincipaleAlCaricamento()
        ' These leftovers are created so the later assertions prove that loading frmMain deletes
        ' them.
        File.WriteAllText(Path.Combine(Application.StartupPath, "convertito.txt"), "")
        File.WriteAllText(Path.Combine(Application.StartupPath, "pdftotext.exe"), "")
        Dim f As New frmMain
        f.Show()
        Assert.Equal({"Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre", "Tredicesima", "Ritenuta"}, f.cmbMese.Items.Cast(Of String))
        Assert.Equal("Gennaio", f.cmbMese.SelectedItem)
        ' For a current year of 2025, Range(2010, 16) reversed gives 2025 down to 2010.
        Assert.Equal(Enumerable.Range(2010, Date.Today.Year - 2009).Reverse(), f.cmbAnno.Items.Cast(Of Integer))
        Assert.Equal(Date.Today.Year, f.cmbAnno.SelectedItem)
        Assert.Equal("Pronto ...", f.lblStato.Text)
        Assert.False(File.Exists(Path.Combine(Application.StartupPath, "convertito.txt")))
        Assert.False(File.Exists(Path.Combine(Application.StartupPath, "pdftotext.exe")))
        f.Close()
    End Sub

    <Fact>
    Public Sub SceltaDelPdf()
        Dim pdf As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "busta.pdf")
        Dim f As New frmMain
        f.Show()
        f.od.FileName = pdf
        ' The assertion only requires that some modal window appeared and was closed.
        Assert.NotNull(ChiudiDialogo(AddressOf f.btnScegli.PerformClick))
        Assert.Equal(pdf, f.txtFile.Text)
        Assert.True(f.btnUpload.Enabled)
        f.Close()
    End Sub
End Class
