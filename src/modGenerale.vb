''' <summary>
''' Shares tipoBusta across forms; it stays 0 until a login succeeds.
''' </summary>
Module modGenerale
    Public tipoBusta As Integer = 0
End Module
