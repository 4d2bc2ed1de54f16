''' <summary>
''' Runs the About window's update check against a one-shot HTTP server. It checks the status text
''' the update box reports for a matching version, a different reply and no reply at all. Serve
''' answers the first request and then stops listening, so each test gets a single reply.
''' </summary>
Public Class UpdateTests

    ''' <summary>Serves text once at the address the tests' App.config gives the update check.</summary>
    Private Shared Function Serve(text As String) As Tasks.Task
        Dim listener As New Net.HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:18765/")
        listener.Start()
        Return Tasks.Task.Run(Sub()
                                  Dim context = listener.GetContext()
                                  Dim body = System.Text.Encoding.ASCII.GetBytes(text)
                                  context.Response.ContentLength64 = body.Length
                                  context.Response.KeepAlive = False
                                  context.Response.OutputStream.Write(body, 0, body.Length)
                                  context.Response.Close()
                                  listener.Stop()
                              End Sub)
    End Function

    Private Shared Function AboutAnswer(served As Func(Of String, String)) As String
        ' The program's product version, as Application.ProductVersion reads it.
        Dim version As String = GetType(TalvoDex.Main).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyInformationalVersionAttribute), False) _
            .Cast(Of Reflection.AssemblyInformationalVersionAttribute)().First().InformationalVersion
        ' The served function builds the reply from the program's own version, so a test can
        ' answer with an exact match or an altered string.
        Dim server = Serve(served(version))
        Ui(Sub()
               Dim m = TalvoDex.My.MyProject.Forms.Main
               m.Show()
               m.btnAbout.PerformClick()
           End Sub)
        ' Waits at most five seconds for the request to be answered. The result is not checked,
        ' and the update box is read afterwards.
        server.Wait(5000)
        Return Ui(Function()
                      Dim box = TalvoDex.My.MyProject.Forms.UpdateBox
                      Dim answer = box.lbStatus.Text
                      Assert.Equal("Version " & version, box.lbVersion.Text)
                      box.Close()
                      Return answer
                  End Function)
    End Function

    <Fact>
    Public Sub SameVersionIsUpToDate()
        Assert.Equal("This version is up to date.", AboutAnswer(Function(v) v))
    End Sub

    <Fact>
    Public Sub OtherVersionIsNewer()
        ' A reply that differs from the version only by a trailing line feed is still expected to
        ' count as newer.
        Assert.Equal("A newer version is available.", AboutAnswer(Function(v) v & vbLf))
    End Sub

    <Fact>
    Public Sub NoAnswerShowsNothing()
        Ui(Sub()
               Dim m = TalvoDex.My.MyProject.Forms.Main
               m.Show()
               m.btnAbout.PerformClick()
               ' Nothing listens on the port here, and the test expects no update box to be open
               ' right after the click.
               Assert.False(Application.OpenForms.OfType(Of TalvoDex.UpdateBox).Any())
           End Sub)
    End Sub
End Class
