''' <summary>
''' Runs the program's forms on one UI thread with a message loop, and the PQube stand-in
''' (stubs/pqube) on a free local port.
''' </summary>
Public Module Harness
    Private marshal As Form
    Private ReadOnly started As New Object
    Public ReadOnly Root As String = FindRoot()

    Private Function FindRoot() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(dir, "stubs"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Return dir
    End Function

    ''' <summary>Runs action on the UI thread and waits for it.</summary>
    Public Sub Ui(action As Action)
        SyncLock started
            If marshal Is Nothing Then
                Dim ready As New ManualResetEvent(False)
                Dim t As New Thread(Sub()
                                        marshal = New Form()
                                        Dim h = marshal.Handle
                                        ready.Set()
                                        Application.Run()
                                    End Sub)
                t.SetApartmentState(ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                ready.WaitOne()
            End If
        End SyncLock
        marshal.Invoke(action)
    End Sub

    Public Function Ui(Of T)(f As Func(Of T)) As T
        Dim result As T
        Ui(Sub() result = f())
        Return result
    End Function

    ''' <summary>Starts action on the UI thread without waiting (for clicks that open a modal box).</summary>
    Public Sub UiLater(action As Action)
        Ui(Sub() marshal.BeginInvoke(action))
    End Sub

    ''' <summary>Waits until condition holds on the UI thread, or fails after 10 seconds.</summary>
    Public Sub WaitFor(condition As Func(Of Boolean))
        Dim until As DateTime = DateTime.Now.AddSeconds(10)
        While Not Ui(condition)
            If DateTime.Now > until Then Throw New TimeoutException("condition not met")
            Thread.Sleep(100)
        End While
    End Sub

    ''' <summary>Clicks a check box as the user does: it toggles, then raises Click.</summary>
    Public Sub Press(box As CheckBox)
        GetType(CheckBox).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>The open message box's text, after which the box is closed.</summary>
    Public Function TakeMessageBox() As String
        Dim text As String = Nothing
        WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "MessageBoxForm"))
        Ui(Sub()
               Dim box As Form = Application.OpenForms.Cast(Of Form).First(Function(f) f.GetType().Name = "MessageBoxForm")
               text = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
               box.Close()
           End Sub)
        Return text
    End Function

    ''' <summary>A PQube stand-in process serving a register file.</summary>
    Public Class Device
        Implements IDisposable
        Public ReadOnly Port As Integer
        Public ReadOnly Output As New System.Text.StringBuilder
        Private ReadOnly process As Diagnostics.Process

        Public Sub New(Optional file As String = Nothing)
            Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            listener.Start()
            Port = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
            listener.Stop()
            Dim info As New Diagnostics.ProcessStartInfo("node", """" & Path.Combine(Root, "stubs", "pqube", "server.js") & """ """ &
                If(file, Path.Combine(Root, "stubs", "pqube", "pqube3.json")) & """ " & Port) With {
                .UseShellExecute = False, .RedirectStandardOutput = True}
            process = Diagnostics.Process.Start(info)
            AddHandler process.OutputDataReceived, Sub(s, e)
                                                       SyncLock Output
                                                           Output.AppendLine(e.Data)
                                                       End SyncLock
                                                   End Sub
            process.BeginOutputReadLine()
            Dim until As DateTime = DateTime.Now.AddSeconds(10)
            While Not Printed("listening")
                If DateTime.Now > until Then Throw New TimeoutException("stand-in did not start")
                Thread.Sleep(50)
            End While
        End Sub

        Public Function Printed(text As String) As Boolean
            SyncLock Output
                Return Output.ToString().Contains(text)
            End SyncLock
        End Function

        ''' <summary>A copy of the sample file with some 16-bit registers changed.</summary>
        Public Shared Function SampleWith(registers As String, Optional oldText As String = "", Optional newText As String = "") As String
            Dim text As String = File.ReadAllText(Path.Combine(Root, "stubs", "pqube", "pqube3.json"))
            If oldText <> "" Then text = text.Replace(oldText, newText)
            For Each pair In registers.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                Dim kv = pair.Split("="c)
                text = System.Text.RegularExpressions.Regex.Replace(text, """" & kv(0) & """: -?\d+", """" & kv(0) & """: " & kv(1))
            Next
            Dim copy As String = Path.GetTempFileName()
            File.WriteAllText(copy, text)
            Return copy
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            process.Kill()
            process.WaitForExit()
        End Sub
    End Class

    ''' <summary>Picks a meter in one of Main's six meter groups, as the user does.</summary>
    Public Sub PickMeter(m As TalvoDex.Main, group As String, kind As String, meter As String)
        Dim box = m.Controls.OfType(Of GroupBox).First(Function(g) g.Text = group)
        box.Controls.OfType(Of RadioButton).First(Function(r) r.Text = kind).Checked = True
        box.Controls.OfType(Of ComboBox).First().SelectedItem = meter
    End Sub

    ''' <summary>Types 127.0.0.1 and the port into Main's connection panel and presses Connect, without waiting.</summary>
    Public Sub PressConnect(port As Integer)
        UiLater(Sub()
                    Dim m = TalvoDex.My.MyProject.Forms.Main
                    m.Show()
                    m.IPAddress.Text = "127.0.0.1"
                    m.ModbusPort.Text = port.ToString()
                    m.ConnectButton.PerformClick()
                End Sub)
    End Sub

    ''' <summary>Connects Main to the device and waits for the first poll.</summary>
    Public Sub Connect(device As Device)
        PressConnect(device.Port)
        WaitFor(Function() TalvoDex.My.MyProject.Forms.Main.DisconnectButton.Enabled)
        Thread.Sleep(500)
    End Sub

    ''' <summary>Runs body connected to a stand-in serving file (the sample when Nothing), then disconnects.</summary>
    Public Sub WithDevice(file As String, body As Action(Of Device))
        Using dev As New Device(file)
            Connect(dev)
            Try
                body(dev)
            Finally
                Disconnect()
            End Try
        End Using
    End Sub

    Public Sub Disconnect()
        Ui(Sub() TalvoDex.My.MyProject.Forms.Main.DisconnectButton.PerformClick())
    End Sub
End Module
