' Stand-in for pdftk.exe and pdftotext.exe, the Windows programs that frmMain writes from
' My.Resources next to itself and starts. Started under either name, it runs Debian's program of
' that name (pdftk-java, poppler-utils) with its own arguments and working folder, and returns
' that program's exit code.
Module PdfTools
    Function Main(ByVal args() As String) As Integer
        Dim nome As String = IO.Path.GetFileNameWithoutExtension(Environment.GetCommandLineArgs()(0))
        Dim argomenti As String = ""
        For Each a As String In args
            argomenti &= " " & ControlChars.Quote & a & ControlChars.Quote
        Next
        Dim p As New Process
        p.StartInfo.UseShellExecute = False
        p.StartInfo.FileName = nome
        p.StartInfo.Arguments = argomenti.Trim()
        p.Start()
        p.WaitForExit()
        Return p.ExitCode
    End Function
End Module
