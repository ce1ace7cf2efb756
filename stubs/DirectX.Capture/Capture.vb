' Stand-in for the DirectX.Capture library's Capture (DirectShow, Windows only).
' The device is a folder of images: its frames are the image files in name order, one after the
' other about every second, starting again after the last.
Namespace DirectX.Capture

    Public Delegate Sub FrameCapHandler(ByVal Frame As Bitmap)

    Public Class Capture
        Implements IDisposable

        ''' <summary>Raised by CaptureFrame with the current frame at FrameSize.</summary>
        Public Event FrameCaptureComplete As FrameCapHandler

        ''' <summary>The sizes the device offers on its resolution page.</summary>
        Public Shared ReadOnly Tailles() As Size = {New Size(320, 240), New Size(640, 480)}

        Public VideoCompressor As Filter
        Public ReadOnly PropertyPages As PropertyPageCollection

        Private ReadOnly images As New List(Of Bitmap)
        Private ReadOnly depart As Date = Now
        Private _frameSize As Size = Tailles(0)
        Private _preview As Control
        Private WithEvents minuterie As New Timer With {.Interval = 1000}

        ''' <summary>
        ''' The audioDevice argument is ignored here, unlike the library's Capture, which also
        ''' accepts an audio device and throws only when neither a video nor an audio device is
        ''' given.
        ''' </summary>
        Public Sub New(ByVal videoDevice As Filter, ByVal audioDevice As Filter)
            If videoDevice Is Nothing OrElse videoDevice.Dossier Is Nothing Then Throw New ArgumentException("No video device")
            Dim fichiers() As String = IO.Directory.GetFiles(videoDevice.Dossier)
            Array.Sort(fichiers, StringComparer.Ordinal)
            For Each fichier As String In fichiers
                Select Case IO.Path.GetExtension(fichier).ToLowerInvariant()
                    Case ".png", ".jpg", ".jpeg", ".bmp", ".gif"
                        Using flux As New IO.FileStream(fichier, IO.FileMode.Open, IO.FileAccess.Read), photo As Image = Image.FromStream(flux)
                            images.Add(New Bitmap(photo))
                        End Using
                End Select
            Next
            If images.Count = 0 Then Throw New ArgumentException("The device gives no picture: " & videoDevice.Name)
            PropertyPages = New PropertyPageCollection(Me)
        End Sub

        ''' <summary>The size frames come at; a size the device does not offer throws.</summary>
        Public Property FrameSize() As Size
            Get
                Return _frameSize
            End Get
            Set(ByVal value As Size)
                If Array.IndexOf(Tailles, value) < 0 Then Throw New ArgumentException("Frame size not offered by the device: " & value.ToString)
                _frameSize = value
            End Set
        End Property

        ''' <summary>Once set, the device's frames are shown in this control.</summary>
        Public Property PreviewWindow() As Control
            Get
                Return _preview
            End Get
            Set(ByVal value As Control)
                _preview = value
                minuterie.Start()
                Afficher()
            End Set
        End Property

        Private Function Image_courante() As Bitmap
            Dim index As Integer = CInt(Math.Floor((Now - depart).TotalSeconds)) Mod images.Count
            Return New Bitmap(images(index), _frameSize)
        End Function

        Private Sub Afficher() Handles minuterie.Tick
            If _preview Is Nothing OrElse _preview.IsDisposed Then Return
            Dim cadre As PictureBox = TryCast(_preview, PictureBox)
            Dim ancienne As Image
            If cadre IsNot Nothing Then
                ancienne = cadre.Image
                cadre.Image = Image_courante()
            Else
                ancienne = _preview.BackgroundImage
                _preview.BackgroundImage = Image_courante()
            End If
            If ancienne IsNot Nothing Then ancienne.Dispose()
        End Sub

        ''' <summary>Asks for a frame: FrameCaptureComplete is raised with it.</summary>
        Public Sub CaptureFrame()
            RaiseEvent FrameCaptureComplete(Image_courante())
        End Sub

        Public Sub [Stop]()
            minuterie.Stop()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            [Stop]()
            minuterie.Dispose()
            For Each photo As Bitmap In images
                photo.Dispose()
            Next
            images.Clear()
        End Sub
    End Class

    Public Class PropertyPageCollection
        Private ReadOnly page As PropertyPage

        Friend Sub New(ByVal appareil As Capture)
            page = New PropertyPage(appareil)
        End Sub

        ''' <summary>The stand-in has one page, the resolution page, whatever the index.</summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As PropertyPage
            Get
                Return page
            End Get
        End Property
    End Class

    Public Class PropertyPage
        Private ReadOnly appareil As Capture

        Friend Sub New(ByVal appareil As Capture)
            Me.appareil = appareil
        End Sub

        ''' <summary>A modal page listing the sizes the device offers; OK sets FrameSize.</summary>
        Public Sub Show(ByVal owner As Control)
            Using page As New Form, liste As New ListBox, ok As New Button
                page.Text = "Resolution"
                page.FormBorderStyle = FormBorderStyle.FixedDialog
                page.StartPosition = FormStartPosition.CenterScreen
                page.ClientSize = New Size(200, 130)
                liste.SetBounds(10, 10, 180, 80)
                For Each taille As Size In Capture.Tailles
                    liste.Items.Add(taille.Width & " x " & taille.Height)
                Next
                liste.SelectedIndex = Math.Max(0, Array.IndexOf(Capture.Tailles, appareil.FrameSize))
                ok.Text = "OK"
                ok.DialogResult = DialogResult.OK
                ok.SetBounds(60, 98, 80, 24)
                page.AcceptButton = ok
                page.Controls.AddRange(New Control() {liste, ok})
                If page.ShowDialog() = DialogResult.OK Then appareil.FrameSize = Capture.Tailles(liste.SelectedIndex)
            End Using
        End Sub
    End Class

End Namespace
