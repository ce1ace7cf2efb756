<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test body on one UI thread, as the program runs, starts the program as its
''' application framework does, and drives its forms.
''' </summary>
Module Outils
    Private porteur As Form
    Private ReadOnly pret As New Threading.ManualResetEvent(False)

    Public Sub Executer(ByVal corps As Action)
        If porteur Is Nothing Then
            Dim fil As New Threading.Thread(Sub()
                                                porteur = New Form
                                                Dim poignee As IntPtr = porteur.Handle
                                                ' Every setting back to its default, whatever earlier runs saved.
                                                For Each propriete As Configuration.SettingsProperty In Appli.MySettings.Default.Properties
                                                    Appli.MySettings.Default(propriete.Name) = New Configuration.SettingsPropertyValue(propriete).PropertyValue
                                                Next
                                                ' What the program's start prepares (MyApplication_Startup: the Run key).
                                                Lever(Appli.MyProject.Application, "OnStartup", New Microsoft.VisualBasic.ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({})))
                                                pret.Set()
                                                Application.Run()
                                            End Sub)
            fil.IsBackground = True
            fil.SetApartmentState(Threading.ApartmentState.STA)
            fil.Start()
            pret.WaitOne()
        End If
        Dim erreur As Exception = Nothing
        porteur.Invoke(New MethodInvoker(Sub()
                                             Try
                                                 corps()
                                             Catch ex As Exception
                                                 erreur = ex
                                             End Try
                                         End Sub))
        If erreur IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(erreur).Throw()
    End Sub

    ''' <summary>Splash screen, then vcs with its camera windows, as at a user's start.</summary>
    Public Sub Demarrer()
        If Appli.MyProject.Forms.vcs.Visible Then Return
        Appli.MyProject.Forms.SplashScreen1.Show()
        Assert.True(Attendre(Function() Appli.MyProject.Forms.vcs.Visible, 5))
    End Sub

    ''' <summary>Pumps the message loop until the condition holds or the time is up.</summary>
    Public Function Attendre(ByVal condition As Func(Of Boolean), ByVal secondes As Double) As Boolean
        Dim fin As Date = Now.AddSeconds(secondes)
        While Not condition() And Now < fin
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return condition()
    End Function

    ''' <summary>Raises a control's protected event method, e.g. Cliquer(b) runs b's Click handlers.</summary>
    Public Sub Lever(ByVal objet As Object, ByVal methode As String, Optional ByVal args As EventArgs = Nothing)
        objet.GetType().GetMethod(methode, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(objet, New Object() {If(args, EventArgs.Empty)})
    End Sub

    Public Sub Cliquer(ByVal bouton As Control)
        Lever(bouton, "OnClick")
    End Sub

    Public Sub Activer(ByVal fenetre As Form)
        Lever(fenetre, "OnActivated")
    End Sub

    ''' <summary>Starts a server of Debian's python3 and waits for its port; Kill stops it.</summary>
    Public Function Serveur(ByVal port As Integer, ByVal arguments As String) As Process
        Dim processus As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", arguments) With {.UseShellExecute = False, .RedirectStandardError = True})
        processus.BeginErrorReadLine()
        Dim fin As Date = Now.AddSeconds(10)
        Do
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Return processus
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Loop While Now < fin
        processus.Kill()
        Throw New TimeoutException("No server on port " & port)
    End Function

    ''' <summary>An empty folder of its own under the system's temporary folder.</summary>
    Public Function Dossier_temporaire() As String
        Dim dossier As String = Path.Combine(Path.GetTempPath(), "webcam_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dossier)
        Return dossier
    End Function

    ''' <summary>A frame of the given size, one colour, with a block, white unless told otherwise.</summary>
    Public Function Image_test(ByVal taille As Size, ByVal bloc As Rectangle, Optional ByVal couleur As Color? = Nothing) As Bitmap
        Dim image As New Bitmap(taille.Width, taille.Height)
        Using g As Graphics = Graphics.FromImage(image), pinceau As New SolidBrush(If(couleur, Color.White))
            g.Clear(Color.FromArgb(60, 90, 60))
            g.FillRectangle(pinceau, bloc)
        End Using
        Return image
    End Function
End Module
