''' <summary>
''' A form that sends one-shot Modbus register writes to a connected device and shows a status image
''' beside each command, clearing it shortly afterwards. Each button handler passes its register,
''' button and status picture to SendCommand. SendCommand disables the button, writes the value 1,
''' shows the status image and starts Timer1, and Timer1 clears every status picture on its second
''' tick. Activation translates captions, enables the probe snapshot buttons from the firmware
''' labels and makes Enter press the harmonic button once its text box gains focus. Closing hides
''' the form and re-enables Main's opening button.
''' </summary>
Public Class PQubeCommands
    Private Sub PQubeCommands_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Main.btnPQCommands.Enabled = False
        HarmonicGroup.Text = Main.GetTranslation("Harmonic of Interest")
        SetHarmButton.Text = Main.GetTranslation("Set Harmonic of Interest")
        SnapshotGroup.Text = Main.GetTranslation("Snapshot")
        SnapshotButton.Text = Main.GetTranslation("Trigger Snapshot")
        ResetPeakGroup.Text = Main.GetTranslation("Reset Peak Values")
        ResetPeakButton.Text = Main.GetTranslation("Reset Peak Values")

        ' A probe button is enabled unless its label reads exactly "Firmware Version: 0"; any
        ' other text, even empty, counts as connected.
        snapshotProbeA.Enabled = isENVConnected(lbFirmwA.Text)
        snapshotProbeB.Enabled = isENVConnected(lbFirmwB.Text)

        ' Activated fires every time the form regains focus, so removing first keeps a single
        ' subscription.
        RemoveHandler SetHarmText.GotFocus, AddressOf Harmonic_GotFocus
        AddHandler SetHarmText.GotFocus, AddressOf Harmonic_GotFocus
    End Sub

    Private Function isENVConnected(firmware As String)
        If firmware = "Firmware Version: 0" Then
            Return False
        End If
        Return True
    End Function

    Private Sub SnapshotButton_Click(sender As Object, e As EventArgs) Handles SnapshotButton.Click
        SendCommand(190, SnapshotButton, pSnap)
    End Sub

    Private Sub snapshotProbeA_Click(sender As Object, e As EventArgs) Handles snapshotProbeA.Click
        SendCommand(6904, snapshotProbeA, pA1Snap)
    End Sub

    Private Sub snapshotProbeB_Click(sender As Object, e As EventArgs) Handles snapshotProbeB.Click
        SendCommand(6906, snapshotProbeB, pA2Snap)
    End Sub

    Private Sub testEmail_Click(sender As Object, e As EventArgs) Handles testEmail.Click
        SendCommand(6972, testEmail, pTestEmail)
    End Sub
    Private Sub systemAudit_Click(sender As Object, e As EventArgs) Handles systemAudit.Click
        SendCommand(6973, systemAudit, pAudit)
    End Sub
    Private Sub ResetPeaksButton_Click(sender As Object, e As EventArgs) Handles ResetPeakButton.Click
        SendCommand(191, ResetPeakButton, pRPeak)
    End Sub

    Private Sub ResetEnergyButton_Click(sender As Object, e As EventArgs) Handles ResetEnergyButton.Click
        SendCommand(245, ResetEnergyButton, pREnergy)
    End Sub

    Private Sub ResetANEnergyButton_Click(sender As Object, e As EventArgs) Handles ResetAnEnergyButton.Click
        SendCommand(246, ResetAnEnergyButton, pRAEnergy)
    End Sub

    Private Sub SendCommand(register As Integer, ByRef buttonCmd As Button, ByRef picture As PictureBox)
        picture.Image = Nothing
        buttonCmd.Enabled = False

        Dim cmdResp As Integer
        ' The Enabled value just set to False is passed as the second argument, and nothing in
        ' this form re-enables the command buttons.
        Main.ModbusWriteRegister(register, buttonCmd.Enabled, 1, cmdResp)

        ' A response of 0 selects image 0; any other value, such as 1 or -1, selects image 1.
        If cmdResp = 0 Then
            picture.Image = ImageList1.Images(0)
        Else
            picture.Image = ImageList1.Images(1)
        End If

        ' Start on a running timer leaves timerCounter as it is, so a later command's image can
        ' clear at the pending second tick.
        Timer1.Start()
    End Sub

    Private Sub SetHarmButton_Click(sender As Object, e As EventArgs) Handles SetHarmButton.Click
        ' Empty or non-numeric text, or a value outside 0 to 65535, writes nothing.
        Dim harmonic As UShort
        If Not UShort.TryParse(SetHarmText.Text, harmonic) Then Return
        SetHarmButton.Enabled = False

        Dim cmdResp As Integer
        ' The response is not checked; ReqHarmonic is set whether or not the write succeeded.
        Main.ModbusWriteRegister(166, SetHarmButton.Enabled, harmonic, cmdResp)

        Main.ReqHarmonic = True
    End Sub

    Private Sub Harmonic_GotFocus(sender As Object, e As EventArgs)
        ' AcceptButton stays set after focus leaves the text box.
        Me.AcceptButton = SetHarmButton
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Main.btnPQCommands.Enabled = True
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Counts ticks since the last clear and is reset at 2.
    ''' </summary>
    Private timerCounter As Integer
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        timerCounter += 1

        ' With an interval of 500 ms, the pictures clear about 1000 ms after the first Start.
        If timerCounter = 2 Then
            Timer1.Stop()
            pSnap.Image = Nothing
            pA1Snap.Image = Nothing
            pA2Snap.Image = Nothing
            pRPeak.Image = Nothing
            pREnergy.Image = Nothing
            pRAEnergy.Image = Nothing
            pTestEmail.Image = Nothing
            pAudit.Image = Nothing
            timerCounter = 0
        End If
    End Sub
End Class
