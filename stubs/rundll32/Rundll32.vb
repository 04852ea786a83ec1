' Stand-in for the Windows shell's "Open with" dialog, which the programs' ApriLink start as
' "rundll32.exe shell32.dll,OpenAs_RunDLL <link>" when shell execute fails. It writes the link to
' standard output and hands it on to xdg-open where that is installed; a file path gets / for \.
Module Rundll32

    Sub Main(ByVal args As String())
        Dim Link As String = String.Join(" ", args.Skip(1))
        If Not Link.Contains(":") Then
            Link = Link.Replace("\", "/")
            If Not File.Exists(Link) Then Link = If(Ritrova(If(Link.StartsWith("/"), "/", "."), Link), Link)
        End If
        Console.WriteLine(Link)
        Dim Apri = (If(Environment.GetEnvironmentVariable("PATH"), "")).Split(":"c).
            Select(Function(Cartella) Path.Combine(Cartella, "xdg-open")).FirstOrDefault(AddressOf File.Exists)
        If Apri IsNot Nothing Then
            Process.Start(New ProcessStartInfo(Apri, """" & Link & """") With {.UseShellExecute = False})
        End If
    End Sub

    ' Mono splits the arguments of Process.Start as a shell does, so the \ of a Windows path arrive
    ' dropped: the path is found again through the folders whose names its text runs through.
    Private Function Ritrova(ByVal Cartella As String, ByVal Resto As String) As String
        Resto = Resto.TrimStart("/"c)
        If Resto = "" Then Return Cartella
        If Not Directory.Exists(Cartella) Then Return Nothing
        For Each Voce In Directory.EnumerateFileSystemEntries(Cartella)
            If Resto.StartsWith(Path.GetFileName(Voce)) Then
                Dim Trovato = Ritrova(Voce, Resto.Substring(Path.GetFileName(Voce).Length))
                If Trovato IsNot Nothing Then Return Trovato
            End If
        Next
        Return Nothing
    End Function
End Module
