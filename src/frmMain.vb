' A single form uploads a chosen PDF to an FTP server, converts it to text locally and uploads the
' text as well. The upload click handler does all the work in order: it maps tipoBusta to a folder
' suffix and converter options, creates the month-year folder, and for type 2 first rewrites the
' PDF with the embedded pdftk.exe. It then uploads the PDF, runs the embedded pdftotext.exe to
' produce convertito.txt and uploads that too. Finally it deletes the helper files from the
' startup folder and opens the web page. The Load handler fills the month and year lists that form
' every remote path, and it removes helper files left from an earlier run.
Imports System.IO

Public Class frmMain

    Private Sub txtFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFile.TextChanged
        ' Any change to the text enables Upload, even one that leaves it empty. This includes the
        ' assignment made in btnScegli_Click.
        btnUpload.Enabled = True
    End Sub

    Private Sub btnScegli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScegli.Click
        ' The dialog result is not checked. After a cancel, the text takes whatever FileName the
        ' dialog already held.
        Call od.ShowDialog()
        If String.IsNullOrEmpty(od.FileName) = False Then txtFile.Text = od.FileName
    End Sub

    Private Sub btnUpload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpload.Click
        'verifichiamo il tipo di busta
        If tipoBusta = 0 Then 'ACCESSO NON AUTORIZZATO
            Call MsgBox("Attenzione! Hai effettuato un accesso improprio al sistema ...")
            Exit Sub
        End If

        'Definizione variabili
        Dim dirBusta As String = ""
        Dim opzioniPdftotext As String = ""
        'fine definizione variabili

        'verifica la busta da convertire
        If tipoBusta = 1 Then 'GUARDIA MEDICA
            dirBusta = "_guardiamedica" 'aggiunge una directory addizionale da creare nel server ftp / verifica se esiste già
            opzioniPdftotext = ""
        ElseIf tipoBusta = 2 Then 'MEDICI BASE
            dirBusta = "_medicibase"
            opzioniPdftotext = "-raw "
        ElseIf tipoBusta = 3 Then 'MEDICI SPECIALISTICI
            dirBusta = "_specialistici"
            opzioniPdftotext = ""
        ElseIf tipoBusta = 4 Then 'MEDICI VETERINARI
            dirBusta = "_veterinari"
            opzioniPdftotext = ""
        ElseIf tipoBusta = 5 Then 'MEDICI SERVIZI
            dirBusta = "_mediciservizi"
            opzioniPdftotext = ""
        ElseIf tipoBusta = 6 Then 'SERVIZI 118 SUEM
            dirBusta = "_suem"
            opzioniPdftotext = ""
        End If

        If String.IsNullOrEmpty(dirBusta) = True Then
            Call MsgBox("Attenzione! Hai effettuato un accesso improprio al sistema ...")
            Exit Sub
        End If

        ' DoEvents in the upload loops lets clicks through while this runs: Scegli stays disabled too,
        ' so that no new file re-enables Upload through txtFile_TextChanged before it ends.
        btnUpload.Enabled = False
        btnScegli.Enabled = False

        Dim filename As String = Path.GetFileName(txtFile.Text)

        'creazione della cartella sul server
        lblStato.Text = "Crezione cartella sul server ..."
        Try
            ' The folder is bustepaga plus the suffix, then the month item, a hyphen and the year
            ' item. For example, type 3 with month M and year Y gives
            ' /public_html/admin/bustepaga_specialistici/M-Y. The two upload URLs below must build
            ' the same path.
            Dim request As Net.FtpWebRequest = Net.WebRequest.Create("ftp://" & My.Settings.ServerFtp & "/public_html/admin/bustepaga" & dirBusta & "/" & cmbMese.SelectedItem & "-" & cmbAnno.SelectedItem)
            request.Credentials = New System.Net.NetworkCredential(My.Settings.UtenteFtp, My.Settings.PasswordFtp)
            request.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
            request.UseBinary = True
            request.Proxy = Nothing
            request.KeepAlive = False
            Call request.GetResponse().Close()
        Catch ex As Net.WebException When TypeOf ex.Response Is Net.FtpWebResponse AndAlso CType(ex.Response, Net.FtpWebResponse).StatusCode = Net.FtpStatusCode.ActionNotTakenFileUnavailable
            lblStato.Text = "La cartella esiste già ..."
        Catch ex As Exception
            Call MsgBox("Impossibile creare la cartella sul server: " & ex.Message)
            btnUpload.Enabled = True
            btnScegli.Enabled = True
            Exit Sub
        End Try

        'upload del file
        Dim filenameUpload As String = txtFile.Text
        If tipoBusta = 2 Then
            lblStato.Text = "Conversione del PDF ..."
            ' The helper and its DLL are written from resources next to the program each time,
            ' overwriting any earlier copy.
            File.WriteAllBytes(Application.StartupPath & "\libiconv2.dll", My.Resources.libiconv2)
            File.WriteAllBytes(Application.StartupPath & "\pdftk.exe", My.Resources.pdftk)

            Dim p As New Process
            p.StartInfo.UseShellExecute = True
            p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            p.StartInfo.Arguments = ControlChars.Quote & txtFile.Text & ControlChars.Quote & " output " & ControlChars.Quote & "medicibase11012013.pdf" & ControlChars.Quote
            p.StartInfo.WorkingDirectory = Application.StartupPath
            p.StartInfo.FileName = Application.StartupPath & "/pdftk.exe"
            ' The old output is removed before pdftk starts. If pdftk then writes nothing,
            ' ReadAllBytes fails and the upload stops instead of sending a stale file. The remote
            ' name is still the original file name.
            File.Delete(Application.StartupPath & "\medicibase11012013.pdf")
            p.Start()
            p.WaitForExit()

            filenameUpload = Application.StartupPath & "\medicibase11012013.pdf"
        End If

        lblStato.Text = "Upload del file sul server ..."
        Dim ftpRequest As Net.FtpWebRequest = Net.WebRequest.Create("ftp://" & My.Settings.ServerFtp & "/public_html/admin/bustepaga" & dirBusta & "/" & cmbMese.SelectedItem & "-" & cmbAnno.SelectedItem & "/" & filename)
        ftpRequest.Credentials = New System.Net.NetworkCredential(My.Settings.UtenteFtp, My.Settings.PasswordFtp)
        ftpRequest.Proxy = Nothing
        ftpRequest.Method = System.Net.WebRequestMethods.Ftp.UploadFile
        ftpRequest.UseBinary = True
        ftpRequest.UsePassive = True
        ftpRequest.KeepAlive = False

        Try

            Dim byteFile = File.ReadAllBytes(filenameUpload)
            Using stream = ftpRequest.GetRequestStream

                ' Dividing by 100 gives a Double that rounds to the nearest Integer. A length of
                ' 1050 gives 10 (banker's rounding of 10.5), and a length of 1060 gives 11.
                Dim buffersize As Integer = (byteFile.Length / 100)
                Dim remainder As Integer = byteFile.Length - (buffersize * 100)

                Dim totalBytes As Integer = 0

                pbUpload.Maximum = 100
                For i As Integer = 1 To 100
                    If totalBytes + buffersize > byteFile.Length Then
                        buffersize = byteFile.Length - totalBytes
                    End If
                    stream.Write(byteFile, totalBytes, buffersize)
                    totalBytes += buffersize
                    ' The bar advances one step per chunk, so it reaches 100 once all hundred
                    ' writes are done.
                    pbUpload.Value = i
                    Application.DoEvents()
                Next

                If remainder > 0 Then stream.Write(byteFile, totalBytes, remainder)

                stream.Close()
                stream.Dispose()
            End Using
            pbUpload.Value = 0
        Catch ex As Exception
            Call MsgBox("Impossibile aprire il file...")
            btnUpload.Enabled = True
            btnScegli.Enabled = True
            Exit Sub
        End Try
        lblStato.Text = "Upload effettuato ..."

        'conversione del file
        File.WriteAllBytes(Application.StartupPath & "\pdftotext.exe", My.Resources.pdftotext)
        Dim fileCopiato As Boolean = False
        Try
            ' Copied unless it was chosen in this folder: a copy left by an earlier run is overwritten.
            If String.Equals(Path.GetDirectoryName(txtFile.Text), Application.StartupPath, StringComparison.OrdinalIgnoreCase) = False Then
                fileCopiato = True
                ' pdftotext is given only the bare file name with the startup folder as working
                ' directory, so the PDF must sit there. If the copy fails, the message is shown
                ' and the steps go on; pdftotext then likely finds no input, and the failure
                ' surfaces when convertito.txt is read.
                File.Copy(txtFile.Text, Application.StartupPath & "\" & filename, True)
            End If
        Catch ex As Exception
            Call MsgBox("Impossibile copiare il file nella sua destinazione ...")
        End Try

        lblStato.Text = "Conversione del file in corso ..."
        Dim p2 As New Process
        p2.StartInfo.UseShellExecute = True
        p2.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        p2.StartInfo.Arguments = opzioniPdftotext & ControlChars.Quote & filename & ControlChars.Quote & " " & ControlChars.Quote & "convertito.txt" & ControlChars.Quote
        p2.StartInfo.WorkingDirectory = Application.StartupPath
        p2.StartInfo.FileName = Application.StartupPath & "/pdftotext.exe"
        p2.Start()
        ' Waiting here ensures convertito.txt is complete before it is read. The exit code is not
        ' checked, so a failed conversion shows up only as a missing or unreadable output file.
        p2.WaitForExit()

        'upload del file convertito
        lblStato.Text = "Upload del file convertito in corso ..."

        Dim totalbytes1 As Integer = 0
        Dim buffersize1 As Integer = 0

        Dim ftpRequest2 As Net.FtpWebRequest = Net.WebRequest.Create("ftp://" & My.Settings.ServerFtp & "/public_html/admin/bustepaga" & dirBusta & "/" & cmbMese.SelectedItem & "-" & cmbAnno.SelectedItem & "/" & "convertito.txt")
        ftpRequest2.Credentials = New System.Net.NetworkCredential(My.Settings.UtenteFtp, My.Settings.PasswordFtp)
        ftpRequest2.Method = System.Net.WebRequestMethods.Ftp.UploadFile
        ftpRequest2.UseBinary = True
        ftpRequest2.Proxy = Nothing
        ftpRequest2.KeepAlive = False

        'repetitivo e doppione della funzione sopra ma è necessario per l'upload della seconda richiesta.
        Dim byteConvertito() As Byte
        Dim convertitoCaricato As Boolean = True

        ' Without convertito.txt (pdftotext failed) or with a failed upload, the cleanup below still
        ' runs, and the window stays open.
        Try
            byteConvertito = File.ReadAllBytes(Application.StartupPath & "/convertito.txt")
            Using stream2 = ftpRequest2.GetRequestStream
                buffersize1 = byteConvertito.Length / 100
                pbUpload.Maximum = 100

                For i As Integer = 1 To 100
                    If totalbytes1 + buffersize1 > byteConvertito.Length Then
                        buffersize1 = byteConvertito.Length - totalbytes1
                    End If
                    stream2.Write(byteConvertito, totalbytes1, buffersize1)
                    totalbytes1 += buffersize1
                    pbUpload.Value = i
                    Application.DoEvents()
                Next

                If totalbytes1 < byteConvertito.Length Then stream2.Write(byteConvertito, totalbytes1, byteConvertito.Length - totalbytes1)

                stream2.Close()
                stream2.Dispose()
            End Using
        Catch ex As Exception
            Call MsgBox("Impossibile caricare il file convertito...")
            convertitoCaricato = False
        End Try

        'cancellazione dei file temporanei
        If fileCopiato = True Then
            File.Delete(Application.StartupPath & "/" & filename)
        End If
        File.Delete(Application.StartupPath & "/convertito.txt")
        File.Delete(Application.StartupPath & "/pdftotext.exe")
        File.Delete(Application.StartupPath & "/pdftk.exe")
        File.Delete(Application.StartupPath & "/libiconv2.dll")
        File.Delete(Application.StartupPath & "/medicibase11012013.pdf")
        ' When the text upload failed, both buttons are re-enabled and the form stays open, so the
        ' user can retry.
        If convertitoCaricato = False Then
            btnUpload.Enabled = True
            btnScegli.Enabled = True
            Exit Sub
        End If
        lblStato.Text = "Processo di Upload e Conversione effettuato ..."
        pbUpload.Value = 0

        ' Mono non apre un URL con Process.Start(url): su Unix lo passa a xdg-open.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Call Process.Start("xdg-open", "http://www.staffportal.example/index.php?mod=dipendenti")
        Else
            Call Process.Start("http://www.staffportal.example/index.php?mod=dipendenti")
        End If
        ' Closing the form comes only after both uploads succeeded.
        Me.Close()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The month list is expected to hold items at design time; the first one is selected.
        cmbMese.SelectedIndex = 0

        Dim i As Integer

        ' The years run from the current year down to 2010, so index 0 selects the newest.
        For i = Date.Today.Year To 2010 Step -1
            cmbAnno.Items.Add(i)
        Next

        cmbAnno.SelectedIndex = 0

        ' These deletes clear what an earlier run may have left, so a stale convertito.txt cannot
        ' be mistaken for new output.
        File.Delete(Application.StartupPath & "/convertito.txt")
        File.Delete(Application.StartupPath & "/pdftotext.exe")

        lblStato.Text = "Pronto ..."
    End Sub
End Class
