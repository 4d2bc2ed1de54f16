<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Circuit14
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PowerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lbName = New Label With {.Location = New Point(12, 8), .Size = New Size(300, 20), .Font = New Font(Font, FontStyle.Bold)}

        Me.lbNetWh = New Label : Me.lbNetWh2 = New Label : Me.lbNetWh3 = New Label
        Me.lbNetVAh = New Label : Me.lbNetVAh2 = New Label : Me.lbNetVAh3 = New Label
        Me.lbNetVARh = New Label : Me.lbNetVARh2 = New Label : Me.lbNetVARh3 = New Label
        Me.lbGenWh = New Label : Me.lbGenWh2 = New Label : Me.lbGenWh3 = New Label
        Me.lbConWh = New Label : Me.lbConWh2 = New Label : Me.lbConWh3 = New Label
        Me.lbGenVARh = New Label : Me.lbGenVARh2 = New Label : Me.lbGenVARh3 = New Label
        Me.lbConVARh = New Label : Me.lbConVARh2 = New Label : Me.lbConVARh3 = New Label
        Me.tpEnergy = Table(New Point(10, 18), New Size(310, 75), 3, Me.lbNetWh, Me.lbNetWh2, Me.lbNetWh3, Me.lbNetVAh, Me.lbNetVAh2, Me.lbNetVAh3,
                            Me.lbNetVARh, Me.lbNetVARh2, Me.lbNetVARh3)
        Me.gbEnergy = Group("Net Energy", New Point(12, 32), New Size(330, 100), Me.tpEnergy)
        Me.Label14 = New Label With {.Text = "Generated", .Location = New Point(10, 20), .Size = New Size(70, 20)}
        Me.Label21 = New Label With {.Text = "Consumed", .Location = New Point(10, 45), .Size = New Size(70, 20)}
        Me.tpEnergy2 = Table(New Point(85, 15), New Size(235, 52), 3, Me.lbGenWh, Me.lbGenWh2, Me.lbGenWh3, Me.lbConWh, Me.lbConWh2, Me.lbConWh3)
        Me.gbActEnergy = Group("Active Energy", New Point(12, 136), New Size(330, 75), Me.Label14, Me.Label21, Me.tpEnergy2)
        Me.Label10 = New Label With {.Text = "Generated", .Location = New Point(10, 20), .Size = New Size(70, 20)}
        Me.Label11 = New Label With {.Text = "Consumed", .Location = New Point(10, 45), .Size = New Size(70, 20)}
        Me.tpEnergy3 = Table(New Point(85, 15), New Size(235, 52), 3, Me.lbGenVARh, Me.lbGenVARh2, Me.lbGenVARh3, Me.lbConVARh, Me.lbConVARh2, Me.lbConVARh3)
        Me.gbReactEnergy = Group("Reactive Energy", New Point(12, 215), New Size(330, 75), Me.Label10, Me.Label11, Me.tpEnergy3)

        Me.labV1 = New Label : Me.lbV1 = New Label : Me.lbV1U = New Label
        Me.labV2 = New Label : Me.lbV2 = New Label : Me.lbV2U = New Label
        Me.labV3 = New Label : Me.lbV3 = New Label : Me.lbV3U = New Label
        Me.labI1 = New Label : Me.lbI1 = New Label : Me.lbI1U = New Label
        Me.labI2 = New Label : Me.lbI2 = New Label : Me.lbI2U = New Label
        Me.labI3 = New Label : Me.lbI3 = New Label : Me.lbI3U = New Label
        Me.tpVoltage = Table(New Point(10, 18), New Size(150, 85), 3, Me.labV1, Me.lbV1, Me.lbV1U, Me.labV2, Me.lbV2, Me.lbV2U, Me.labV3, Me.lbV3, Me.lbV3U)
        Me.tpCurrent = Table(New Point(170, 18), New Size(150, 85), 3, Me.labI1, Me.lbI1, Me.lbI1U, Me.labI2, Me.lbI2, Me.lbI2U, Me.labI3, Me.lbI3, Me.lbI3U)
        Me.gbMains = Group("Voltage and Current", New Point(12, 294), New Size(330, 110), Me.tpVoltage, Me.tpCurrent)

        Me.Label1 = New Label With {.Text = "1 cycle"} : Me.Label2 = New Label With {.Text = "1 min"} : Me.Label3 = New Label With {.Text = "15 min"}
        Me.peakA1cyc = New Label : Me.peakA1cycU = New Label : Me.peakA1min = New Label : Me.peakA1minU = New Label
        Me.peakA15min = New Label : Me.peakA15minU = New Label
        Me.peakW1cyc = New Label : Me.peakW1cycU = New Label : Me.peakW1min = New Label : Me.peakW1minU = New Label
        Me.peakW15min = New Label : Me.peakW15minU = New Label
        Me.peakVA1cyc = New Label : Me.peakVA1cycU = New Label : Me.peakVA1min = New Label : Me.peakVA1minU = New Label
        Me.peakVA15min = New Label : Me.peakVA15minU = New Label
        Me.Label30 = New Label With {.Text = "Peak A", .Location = New Point(65, 16), .Size = New Size(85, 15)}
        Me.Label31 = New Label With {.Text = "Peak W", .Location = New Point(150, 16), .Size = New Size(85, 15)}
        Me.Label32 = New Label With {.Text = "Peak VA", .Location = New Point(235, 16), .Size = New Size(85, 15)}
        Me.tpPeakAlb = Table(New Point(10, 32), New Size(55, 70), 1, Me.Label1, Me.Label2, Me.Label3)
        Me.tpPeakA = Table(New Point(65, 32), New Size(85, 70), 2, Me.peakA1cyc, Me.peakA1cycU, Me.peakA1min, Me.peakA1minU, Me.peakA15min, Me.peakA15minU)
        Me.tpPeakW = Table(New Point(150, 32), New Size(85, 70), 2, Me.peakW1cyc, Me.peakW1cycU, Me.peakW1min, Me.peakW1minU, Me.peakW15min, Me.peakW15minU)
        Me.tpPeakVA = Table(New Point(235, 32), New Size(85, 70), 2, Me.peakVA1cyc, Me.peakVA1cycU, Me.peakVA1min, Me.peakVA1minU, Me.peakVA15min, Me.peakVA15minU)
        Me.gbPeak = Group("Peaks", New Point(12, 408), New Size(330, 110), Me.Label30, Me.Label31, Me.Label32, Me.tpPeakAlb, Me.tpPeakA, Me.tpPeakW, Me.tpPeakVA)

        Me.lbW = New Label With {.Text = "Active power"} : Me.lbW1 = New Label : Me.lbW2 = New Label
        Me.lbVA = New Label With {.Text = "Apparent power"} : Me.lbVA1 = New Label : Me.lbVA2 = New Label
        Me.lbVAR = New Label With {.Text = "Reactive power"} : Me.lbVAR1 = New Label : Me.lbVAR2 = New Label
        Me.lbPF = New Label With {.Text = "Power factor"} : Me.lbPF1 = New Label
        Me.tbW = Table(New Point(10, 18), New Size(320, 22), 3, Me.lbW, Me.lbW1, Me.lbW2)
        Me.tbVA = Table(New Point(10, 133), New Size(320, 22), 3, Me.lbVA, Me.lbVA1, Me.lbVA2)
        Me.tbVAR = Table(New Point(10, 248), New Size(320, 22), 3, Me.lbVAR, Me.lbVAR1, Me.lbVAR2)
        Me.tbPF = Table(New Point(10, 363), New Size(320, 22), 3, Me.lbPF, Me.lbPF1)
        Me.pW = New PictureBox With {.Location = New Point(10, 42), .Size = New Size(320, 85), .BackColor = Color.White}
        Me.pVA = New PictureBox With {.Location = New Point(10, 157), .Size = New Size(320, 85), .BackColor = Color.White}
        Me.pVAR = New PictureBox With {.Location = New Point(10, 272), .Size = New Size(320, 85), .BackColor = Color.White}
        Me.pPF = New PictureBox With {.Location = New Point(10, 387), .Size = New Size(320, 85), .BackColor = Color.White}
        Me.gbPower = Group("Power", New Point(350, 32), New Size(340, 486), Me.tbW, Me.pW, Me.tbVA, Me.pVA, Me.tbVAR, Me.pVAR, Me.tbPF, Me.pPF)

        Me.tbZoom = New TrackBar With {.Location = New Point(350, 522), .Size = New Size(200, 45), .Minimum = 1, .Maximum = 10, .Value = 1}
        Me.lbZoom = New Label With {.Location = New Point(560, 530), .Size = New Size(130, 20)}

        Me.ClientSize = New Size(702, 570)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbName, Me.gbEnergy, Me.gbActEnergy, Me.gbReactEnergy, Me.gbMains, Me.gbPeak, Me.gbPower, Me.tbZoom, Me.lbZoom})
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Circuit14"
    End Sub

    ''' <summary>A bordered table of cells, filled row by row.</summary>
    Private Function Table(location As Point, size As Size, columns As Integer, ParamArray cells() As Label) As TableLayoutPanel
        ' Row count is a ceiling division, so every cell gets a slot. For example, 9 cells in 3
        ' columns give (9+2)\3 = 3 rows, while tbPF's 2 cells in 3 columns give (2+2)\3 = 1 row,
        ' with one cell left empty. With no cells, the result is 0 rows.
        Dim panel As New TableLayoutPanel With {.Location = location, .Size = size, .ColumnCount = columns, .RowCount = (cells.Length + columns - 1) \ columns,
            .CellBorderStyle = TableLayoutPanelCellBorderStyle.Single}
        ' Every column gets the same 100 percent weight, so the panel width is split evenly among
        ' columns.
        For c As Integer = 1 To panel.ColumnCount
            panel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        Next
        ' Rows are weighted equally too, so the panel height divides evenly, e.g. 85 pixels over 3
        ' rows in tpVoltage.
        For r As Integer = 1 To panel.RowCount
            panel.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        Next
        ' Cells are added in argument order, and the panel places them across a row before moving
        ' down. So callers pass each row's cells together, such as labV1, lbV1, lbV1U for the
        ' first voltage row.
        For Each cell As Label In cells
            cell.BackColor = Color.Transparent
            ' Filling the cell makes the centered alignment center the text within the whole cell
            ' rather than within the label's own size.
            cell.Dock = DockStyle.Fill
            cell.TextAlign = ContentAlignment.MiddleCenter
            panel.Controls.Add(cell)
        Next
        Return panel
    End Function

    ''' <summary>
    ''' Builds a captioned box around already positioned controls; the Locations given by callers
    ''' are measured from the box's corner, not the form's.
    ''' </summary>
    Private Function Group(text As String, location As Point, size As Size, ParamArray controls() As System.Windows.Forms.Control) As GroupBox
        Dim box As New GroupBox With {.Text = text, .Location = location, .Size = size}
        ' Controls keep their own Location and Size, so this method does no layout of its own.
        box.Controls.AddRange(controls)
        Return box
    End Function

    Friend WithEvents zoomPanel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnDetails As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The Active Energy box pairs fixed Generated/Consumed captions with tpEnergy2, whose 6 cells
    ''' form 2 rows of 3.
    ''' </summary>
    Friend WithEvents gbActEnergy As System.Windows.Forms.GroupBox
    Friend WithEvents tpEnergy2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbConWh As System.Windows.Forms.Label
    Friend WithEvents lbConWh3 As System.Windows.Forms.Label
    Friend WithEvents lbConWh2 As System.Windows.Forms.Label
    Friend WithEvents lbGenWh As System.Windows.Forms.Label
    Friend WithEvents lbGenWh3 As System.Windows.Forms.Label
    Friend WithEvents lbGenWh2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Reactive Energy box mirrors the active one, using tpEnergy3 for the generated and
    ''' consumed VARh rows.
    ''' </summary>
    Friend WithEvents gbReactEnergy As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents tpEnergy3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbGenVARh2 As System.Windows.Forms.Label
    Friend WithEvents lbConVARh2 As System.Windows.Forms.Label
    Friend WithEvents lbGenVARh As System.Windows.Forms.Label
    Friend WithEvents lbConVARh3 As System.Windows.Forms.Label
    Friend WithEvents lbGenVARh3 As System.Windows.Forms.Label
    Friend WithEvents lbConVARh As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Net Energy table holds 9 labels in 3 columns, giving three rows: Wh, VAh and VARh.
    ''' </summary>
    Friend WithEvents gbEnergy As System.Windows.Forms.GroupBox
    Friend WithEvents tpEnergy As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbNetVARh2 As System.Windows.Forms.Label
    Friend WithEvents lbNetWh3 As System.Windows.Forms.Label
    Friend WithEvents lbNetWh As System.Windows.Forms.Label
    Friend WithEvents lbNetVAh As System.Windows.Forms.Label
    Friend WithEvents lbNetVARh As System.Windows.Forms.Label
    Friend WithEvents lbNetVAh3 As System.Windows.Forms.Label
    Friend WithEvents lbNetVARh3 As System.Windows.Forms.Label
    Friend WithEvents lbNetVAh2 As System.Windows.Forms.Label
    Friend WithEvents lbNetWh2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each power table is a single header row placed just above its matching picture box inside
    ''' gbPower.
    ''' </summary>
    Friend WithEvents tbVA As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbVA As System.Windows.Forms.Label
    Friend WithEvents tbW As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbW As System.Windows.Forms.Label
    ''' <summary>
    ''' tbPF is given 3 columns but only two labels, so its last cell stays blank.
    ''' </summary>
    Friend WithEvents tbPF As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbPF As System.Windows.Forms.Label
    Friend WithEvents tbVAR As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbVAR As System.Windows.Forms.Label

    ' ******************************************************************************************************************************************************************************
    '      List which contains all the objects in our forms for each of the daughterboards and circuits
    '      use this to iterate through looking for user clicks in the Popup Meter form
    ' ******************************************************************************************************************************************************************************
    ' track changes to controls - must reload if change
End Class
