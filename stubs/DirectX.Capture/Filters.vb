' Stand-in for the DirectX.Capture library's device lists (DirectShow, Windows only).
' A video input device is a folder of images: one device per subfolder of the devices folder,
' named by the WEBCAM_DEVICES environment variable, else the "cameras" folder beside this library.
Namespace DirectX.Capture

    Public Class Filter
        Private ReadOnly _name As String
        ''' <summary>The folder holding the device's frames; Nothing for a compressor.</summary>
        Friend ReadOnly Dossier As String

        Friend Sub New(ByVal name As String, ByVal dossier As String)
            _name = name
            Me.Dossier = dossier
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return _name
            End Get
        End Property
    End Class

    Public Class FilterCollection
        Private ReadOnly liste As New List(Of Filter)

        Friend Sub Add(ByVal item As Filter)
            liste.Add(item)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return liste.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Filter
            Get
                Return liste(index)
            End Get
        End Property
    End Class

    Public Class Filters
        Public ReadOnly VideoInputDevices As New FilterCollection
        Public ReadOnly VideoCompressors As New FilterCollection

        Public Sub New()
            Dim racine As String = Environment.GetEnvironmentVariable("WEBCAM_DEVICES")
            If String.IsNullOrEmpty(racine) Then
                racine = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Filters).Assembly.Location), "cameras")
            End If
            If IO.Directory.Exists(racine) Then
                Dim dossiers() As String = IO.Directory.GetDirectories(racine)
                Array.Sort(dossiers, StringComparer.Ordinal)
                For Each dossier As String In dossiers
                    VideoInputDevices.Add(New Filter(IO.Path.GetFileName(dossier), dossier))
                Next
            End If
            ' Frames are handed on as bitmaps, so the compressors are names only.
            VideoCompressors.Add(New Filter("Uncompressed", Nothing))
            VideoCompressors.Add(New Filter("JPEG", Nothing))
        End Sub
    End Class

End Namespace
