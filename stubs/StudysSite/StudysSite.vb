' Stand-in for the Studys site (http://www.studys-lycee.example), which can't be reached here: a small HTTP server
' on 127.0.0.1, reached as a proxy (http_proxy), that serves the files of a folder at /uploads/<file>, and 404 for
' a file that is not there. Usage: StudysSite.exe <folder> [port, 8080 by default]
Public Module StudysSite

    Sub Main(args As String())
        Dim ecoute As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, If(args.Length > 1, CInt(args(1)), 8080))
        ecoute.Start()
        Servir(args(0), ecoute)
    End Sub

    ' Answers the requests one at a time, for as long as the process runs.
    Public Sub Servir(dossier As String, ecoute As Net.Sockets.TcpListener)
        Do
            Using client = ecoute.AcceptTcpClient(), flux = client.GetStream()
                Dim lecteur As New IO.StreamReader(flux)
                ' GET http://www.studys-lycee.example/uploads/<file> HTTP/1.1
                Dim chemin = New Uri(New Uri("http://localhost/"), lecteur.ReadLine().Split(" "c)(1)).AbsolutePath
                While lecteur.ReadLine() <> ""
                End While
                Dim fichier = IO.Path.Combine(dossier, IO.Path.GetFileName(chemin))
                Dim trouve = chemin = "/uploads/" + IO.Path.GetFileName(chemin) AndAlso IO.File.Exists(fichier)
                Dim corps = If(trouve, IO.File.ReadAllBytes(fichier), New Byte() {})
                Dim entete = Text.Encoding.ASCII.GetBytes(If(trouve, "HTTP/1.1 200 OK", "HTTP/1.1 404 Not Found") & vbCrLf &
                    "Content-Length: " & corps.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                flux.Write(entete, 0, entete.Length)
                flux.Write(corps, 0, corps.Length)
            End Using
        Loop
    End Sub
End Module
