Imports System.Xml

Namespace Webcamfirst.NET
    ''' <summary>
    ''' Reads the texts of a language file: &lt;language&gt;&lt;Section&gt;&lt;Key&gt;text&lt;/Key&gt;...
    ''' </summary>
    Public Class XML
        ''' <summary>
        ''' The text of key in section, or "" when the file, the section or the key is missing.
        ''' </summary>
        Public Function Read(ByVal key As String, ByVal section As String, ByVal file As String) As String
            Try
                Dim document As New XmlDocument
                ' Through a FileStream, so a path written with backslashes opens under Mono too.
                Using flux As New IO.FileStream(file, IO.FileMode.Open, IO.FileAccess.Read)
                    document.Load(flux)
                End Using
                Dim noeud As XmlNode = document.DocumentElement.SelectSingleNode(section & "/" & key)
                If noeud Is Nothing Then Return ""
                Return noeud.InnerText
            Catch ex As Exception
                Return ""
            End Try
        End Function
    End Class
End Namespace
