Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Server FTP locale (pyftpdlib di Debian su 127.0.0.1) con le cartelle bustepaga_* e l'impostazione
''' ServerFtp del programma puntata su di esso; stubs/ in testa al PATH e il registro del browser stand-in.
''' </summary>
Public Class ServerFtp
    Implements IDisposable

    ''' <summary>
    ''' The GUID in "N" format adds 32 hex digits, so every fixture gets its own root.
    ''' </summary>
    Public ReadOnly Radice As String = Path.Combine(Path.GetTempPath(), "bustepaga-test-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' This log sits beside the root, outside the FTP tree, and Dispose deletes it separately.
    ''' </summary>
    Public ReadOnly RegistroBrowser As String = Radice & ".browser"
    Private ReadOnly server As New Process

    Public Sub New()
        ' The six bustepaga_ folders sit under public_html/admin, where the uploads create their
        ' month folders.
        For Each cartella In {"guardiamedica", "medicibase", "specialistici", "veterinari", "mediciservizi", "suem"}
            Directory.CreateDirectory(Path.Combine(Radice, "public_html", "admin", "bustepaga_" & cartella))
        Next
        ' Port 0 makes the system pick a free port, and the listener is stopped so pyftpdlib can
        ' bind it.
        Dim libera As New TcpListener(IPAddress.Loopback, 0)
        libera.Start()
        Dim porta As Integer = CType(libera.LocalEndpoint, IPEndPoint).Port
        libera.Stop()
        ' The -w flag grants write access. Stderr is read asynchronously at the next lines so a
        ' full pipe cannot block the server.
        server.StartInfo = New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & porta & " -u FTP_USER -P FTP_PASSWORD -w -d " & Radice) With {.UseShellExecute = False, .RedirectStandardError = True}
        server.Start()
        server.BeginErrorReadLine()
        ' This polls up to 100 times at 100 ms, about 10 seconds. If the server never answers, the
        ' loop ends quietly and the tests fail later.
        For i As Integer = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", porta)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        ' The settings change only in memory, and the program reads them for its FTP connection.
        My.MySettings.Default("ServerFtp") = "127.0.0.1:" & porta
        My.MySettings.Default("UtenteFtp") = "FTP_USER"
        My.MySettings.Default("PasswordFtp") = "FTP_PASSWORD"
        ' The path climbs four levels from the test output folder. The ":" separator below is the
        ' Unix PATH form.
        Dim stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
        ' Prepending the folder means programs in stubs are found before system ones of the same
        ' name.
        Environment.SetEnvironmentVariable("PATH", stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", RegistroBrowser)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        Directory.Delete(Radice, True)
        File.Delete(RegistroBrowser)
    End Sub
End Class

''' <summary>
''' xUnit builds one ServerFtp before the first class in this collection and disposes it after the
''' last.
''' </summary>
<CollectionDefinition("Programma")>
Public Class Programma
    Implements ICollectionFixture(Of ServerFtp)
End Class

Module Finestre
    ''' <summary>Compila frmLogin come farebbe l'utente e preme "Effettua l'accesso".</summary>
    Function Accedi(ByVal utente As String, ByVal password As String, ByVal categoria As String) As frmLogin
        Dim f As New frmLogin
        f.Show()
        f.txtUser.Text = utente
        f.txtPass.Text = password
        ' Controls is looked up by control name among frmLogin's direct children only, so a wrong
        ' name fails here.
        CType(f.Controls(categoria), RadioButton).Checked = True
        f.btnEntra.PerformClick()
        Return f
    End Function

    ''' <summary>Esegue azione, che apre un dialogo modale, chiude il dialogo e ne restituisce il titolo.</summary>
    Function ChiudiDialogo(ByVal azione As Action) As String
        Dim titolo As String = Nothing
        ' A Windows Forms timer ticks on the UI thread, and the modal dialog's message loop keeps
        ' it firing while azione is blocked.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim nuovo = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                               If nuovo Is Nothing Then Exit Sub
                               ' Stopping first keeps later ticks from closing another window.
                               t.Stop()
                               titolo = nuovo.Text
                               nuovo.Close()
                           End Sub
        t.Start()
        azione()
        ' If no modal window appeared, titolo stays Nothing, which callers assert as "no message
        ' shown".
        t.Dispose()
        Return titolo
    End Function
End Module
