Imports System.IO
Imports System.Runtime.InteropServices
Public Class Log
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As IntPtr, ByVal bRevert As Integer) As IntPtr
    Private Declare Function EnableMenuItem Lib "user32" (ByVal hMenu As IntPtr, ByVal wIDEnableItem As Integer, ByVal wEnable As Integer) As Integer

    Private Const SC_CLOSE As Integer = &HF060
    Private Const MF_GRAYED As Integer = &H1

    '---------------------------------------------------------------------
    '---------------------------------------------------------------------
    Public Sub AppendToLog(ByVal Text As String)
        ' Check if we need to invoke ourselves on a different thread
        If ProgramLog.InvokeRequired Then
            ' Invoke an instance of our self on this same function except
            '   using the main GUI thread.
            ProgramLog.Invoke(New ProgramLogUpdateEventHandler(AddressOf AppendToLog), New Object() {Text})
        Else
            ' The file is opened and closed on every entry. Its timestamp has milliseconds, unlike
            ' the on-screen line, which uses the default date format.
            Dim objWriter As IO.StreamWriter = IO.File.AppendText(Application.StartupPath & "\ModbusLog.txt")
            objWriter.WriteLine(Date.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & ": " & Text)
            objWriter.Close()

            Me.ProgramLog.AppendText(Date.Now.ToString & ", " & Text & Environment.NewLine())

            ' Trim down the displayed log so it doesn't grow too big
            If Me.ProgramLog.Lines.Length > 128 Then
                '..Find the first character of the second line
                Dim FirstIndex As Integer
                FirstIndex = 0
                Do While Me.ProgramLog.GetLineFromCharIndex(FirstIndex) < 1
                    FirstIndex = FirstIndex + 1
                Loop

                '..Select the starting line and remove it
                Me.ProgramLog.ReadOnly = False
                ' Only the oldest line is removed. ReadOnly is set back straight after, so the
                ' user still cannot type.
                Me.ProgramLog.Select(0, FirstIndex)
                Me.ProgramLog.SelectedText = ""
                Me.ProgramLog.ReadOnly = True
            End If
        End If
    End Sub

    Private Delegate Sub ProgramLogUpdateEventHandler(ByVal Text As String)

    '---------------------------------------------------------------------
    '---------------------------------------------------------------------
    Private Sub Log_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This pairs with the close button, which re-enables it. Labels are translated again on
        ' every activation.
        Control.ViewLogButton.Enabled = False
        ControlBox = False
        LogGroup.Text = Main.GetTranslation("Program Log")
        CloseLogButton.Text = Main.GetTranslation("Close")
    End Sub

    '---------------------------------------------------------------------
    '---------------------------------------------------------------------
    Private Sub CloseLogButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseLogButton.Click
        Control.ViewLogButton.Enabled = True
        ' Hiding keeps the form and its log text for the next time it is shown.
        Hide()
    End Sub

    '---------------------------------------------------------------------
    '---------------------------------------------------------------------
    Private Sub Log_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '..Disable the window close button in the caption bar
        '  (prevents the user from closing the window using ALT+F4)
        EnableMenuItem(GetSystemMenu(Me.Handle, 0), SC_CLOSE, MF_GRAYED)
    End Sub

End Class
