''' <summary>
''' Lets the user pick meters by group and copy their names into the DataRecorder form's list and
''' Main.DataRecorderList. On load, the checked radio button decides which group is shown, and group
''' number is button position plus one, with group 0 listed when none is checked. The formLoad flag
''' keeps the CheckedChanged handler idle until Load has built the groups array. Import skips
''' duplicates and caps the recorder list at 100 entries.
''' </summary>
Public Class MetersToAdd
    Private groups() As RadioButton
    Private formLoad As Boolean = False
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        DataRecorder.btnAdd.Enabled = True
        ' Hidden rather than closed, so the form and its selections stay available for the next
        ' show.
        Me.Hide()
    End Sub

    Private Sub MetersToAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim index As Integer = -1
        ' Array order sets the group number, e.g. rdPowerEnergy at index 2 lists meters whose
        ' MeterNumber is 3.
        groups = New RadioButton() {rdVoltage, rdCurrent, rdPowerEnergy, rdMisc}
        ListOfMeters.Items.Clear()
        For l As Integer = 0 To UBound(groups)
            If groups(l).Checked Then
                index = l
                ListOfMeters.Items.AddRange(AddMeters(l + 1).ToArray)
                Exit For
            End If
        Next
        If index = -1 Then ListOfMeters.Items.AddRange(AddMeters(0).ToArray)
        formLoad = True
    End Sub
    Private Function AddMeters(ByVal group As Integer) As ArrayList
        Dim tmpList As New ArrayList

        '----------------------------------------------------------------
        'Loop to collect the names of the meters in the group.
        '----------------------------------------------------------------
        For l As Integer = 0 To UBound(Main.MasterMeterList)
            ' Matches on MeterNumber, keeping MasterMeterList order; a group with no meters yields
            ' an empty list.
            If Main.MasterMeterList(l).MeterNumber = group Then
                tmpList.Add(Main.MasterMeterList(l).Name)
            End If
        Next l
        '----------------------------------------------------------------

        Return tmpList
    End Function
    Private Sub rdGroups_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdVoltage.CheckedChanged, rdPowerEnergy.CheckedChanged, rdMisc.CheckedChanged, rdCurrent.CheckedChanged
        Dim tmpBtn As RadioButton = sender
        Dim index As Integer
        ' CheckedChanged also fires on the button being unchecked, so only the newly checked one
        ' refills the list.
        If formLoad And tmpBtn.Checked Then
            index = Array.IndexOf(groups, sender)
            ListOfMeters.Items.Clear()
            ListOfMeters.Items.AddRange(AddMeters(index + 1).ToArray)
        End If
    End Sub

    Private Sub btnImport_Click(sender As System.Object, e As System.EventArgs) Handles btnImport.Click
        Dim index As Integer
        For l As Integer = 0 To ListOfMeters.SelectedItems.Count - 1
            index = DataRecorder.ListOfMeters.Items.IndexOf(ListOfMeters.SelectedItems(l))
            ' Names already present give an index other than -1 and are skipped; nothing is added
            ' once 100 entries exist.
            If index = -1 And DataRecorder.ListOfMeters.Items.Count < 100 Then
                DataRecorder.ListOfMeters.Items.Add(ListOfMeters.SelectedItems(l))
                Main.DataRecorderList.Add(ListOfMeters.SelectedItems(l))
            End If
        Next

        ListOfMeters.ClearSelected()

        If DataRecorder.ListOfMeters.Items.Count > 0 Then DataRecorder.StartRecordButton.Enabled = True

        ' At the cap, the warning is shown and this form is hidden.
        If DataRecorder.ListOfMeters.Items.Count >= 100 Then
            DataRecorder.lbWarning.Visible = True
            Me.Hide()
        End If

    End Sub

    Public Delegate Sub MyDelegate(ByVal msg As String)
End Class
