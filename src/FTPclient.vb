Imports System.Net

''' <summary>
''' FTP client for the photo uploads and Test FTP. The server may carry a port, e.g.
''' 127.0.0.1:2121; paths are taken from the server's root.
''' </summary>
Public Class FTPclient
    Private ReadOnly serveur As String
    Private ReadOnly utilisateur As String
    Private ReadOnly mot_de_passe As String

    Public Sub New(ByVal server As String, ByVal user As String, ByVal password As String)
        serveur = server
        utilisateur = user
        mot_de_passe = password
    End Sub

    Private Function Requete(ByVal chemin As String, ByVal methode As String) As FtpWebRequest
        Dim adresse As String = serveur.Trim().TrimEnd("/"c)
        If Not adresse.StartsWith("ftp://", StringComparison.OrdinalIgnoreCase) Then adresse = "ftp://" & adresse
        ' One slash between the server and each part of the path.
        chemin = "/" & chemin.Replace("\", "/")
        While chemin.Contains("//")
            chemin = chemin.Replace("//", "/")
        End While
        Dim demande As FtpWebRequest = CType(WebRequest.Create(adresse & chemin), FtpWebRequest)
        demande.Credentials = New NetworkCredential(utilisateur, mot_de_passe)
        demande.Method = methode
        demande.UseBinary = True
        demande.UsePassive = True
        demande.KeepAlive = False
        demande.Timeout = 20000
        Return demande
    End Function

    ''' <summary>Puts localFile at remotePath; False on any failure.</summary>
    Public Function Upload(ByVal localFile As String, ByVal remotePath As String) As Boolean
        Try
            Dim contenu() As Byte = IO.File.ReadAllBytes(localFile)
            Dim demande As FtpWebRequest = Requete(remotePath, WebRequestMethods.Ftp.UploadFile)
            demande.ContentLength = contenu.Length
            Using flux As IO.Stream = demande.GetRequestStream()
                flux.Write(contenu, 0, contenu.Length)
            End Using
            demande.GetResponse().Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Renames remotePath to newRemotePath, replacing it; False on any failure.</summary>
    Public Function FtpRename(ByVal remotePath As String, ByVal newRemotePath As String) As Boolean
        Try
            Dim demande As FtpWebRequest = Requete(remotePath, WebRequestMethods.Ftp.Rename)
            demande.RenameTo = IO.Path.GetFileName(newRemotePath.Replace("\", "/"))
            demande.GetResponse().Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The names in directory; an empty list on any failure.</summary>
    Public Function ListDirectory(ByVal directory As String) As List(Of String)
        Dim noms As New List(Of String)
        Try
            Using reponse As WebResponse = Requete(directory & "/", WebRequestMethods.Ftp.ListDirectory).GetResponse(), _
                  lecteur As New IO.StreamReader(reponse.GetResponseStream())
                Dim ligne As String = lecteur.ReadLine()
                While ligne IsNot Nothing
                    If ligne.Trim() <> "" Then noms.Add(ligne.Trim())
                    ligne = lecteur.ReadLine()
                End While
            End Using
        Catch ex As Exception
            noms.Clear()
        End Try
        Return noms
    End Function
End Class
