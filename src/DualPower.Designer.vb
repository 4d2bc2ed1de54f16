<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DualPower
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.dualPowerTable = New TalvoDex.MyNameSpace.DBLayoutPanel(Me.components)
        Me.PowerIn = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lbEfficiency = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbPowerIn = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lbtPFOut = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lbVAROut = New System.Windows.Forms.Label()
        Me.VAIn = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.lbVAOut = New System.Windows.Forms.Label()
        Me.VARIn = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lbPowerOut = New System.Windows.Forms.Label()
        Me.tPFIn = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lbtPFIn = New System.Windows.Forms.Label()
        Me.tPFOut = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbVARIn = New System.Windows.Forms.Label()
        Me.VAROut = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbVAIn = New System.Windows.Forms.Label()
        Me.VAOut = New System.Windows.Forms.Label()
        Me.PowerOut = New System.Windows.Forms.Label()
        Me.Efficiency = New System.Windows.Forms.Label()
        Me.DualPowerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel2 = New TalvoDex.MyNameSpace.DBLayoutPanel(Me.components)
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.V1in = New System.Windows.Forms.Label()
        Me.V2in = New System.Windows.Forms.Label()
        Me.V3in = New System.Windows.Forms.Label()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.I1in = New System.Windows.Forms.Label()
        Me.I2in = New System.Windows.Forms.Label()
        Me.I3in = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New TalvoDex.MyNameSpace.DBLayoutPanel(Me.components)
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.V1out = New System.Windows.Forms.Label()
        Me.V2out = New System.Windows.Forms.Label()
        Me.V3out = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.I1out = New System.Windows.Forms.Label()
        Me.I2out = New System.Windows.Forms.Label()
        Me.I3out = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dualPowerTable.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.SuspendLayout()
        '
        'dualPowerTable
        '
        Me.dualPowerTable.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Outset]
        Me.dualPowerTable.ColumnCount = 2
        Me.dualPowerTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.dualPowerTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.dualPowerTable.Controls.Add(Me.PowerIn, 1, 0)
        Me.dualPowerTable.Controls.Add(Me.Panel6, 0, 10)
        Me.dualPowerTable.Controls.Add(Me.Panel1, 0, 0)
        Me.dualPowerTable.Controls.Add(Me.Panel7, 0, 8)
        Me.dualPowerTable.Controls.Add(Me.Panel8, 0, 7)
        Me.dualPowerTable.Controls.Add(Me.VAIn, 1, 1)
        Me.dualPowerTable.Controls.Add(Me.Panel9, 0, 6)
        Me.dualPowerTable.Controls.Add(Me.VARIn, 1, 2)
        Me.dualPowerTable.Controls.Add(Me.Panel4, 0, 5)
        Me.dualPowerTable.Controls.Add(Me.tPFIn, 1, 3)
        Me.dualPowerTable.Controls.Add(Me.Panel5, 0, 3)
        Me.dualPowerTable.Controls.Add(Me.tPFOut, 1, 8)
        Me.dualPowerTable.Controls.Add(Me.Panel3, 0, 2)
        Me.dualPowerTable.Controls.Add(Me.VAROut, 1, 7)
        Me.dualPowerTable.Controls.Add(Me.Panel2, 0, 1)
        Me.dualPowerTable.Controls.Add(Me.VAOut, 1, 6)
        Me.dualPowerTable.Controls.Add(Me.PowerOut, 1, 5)
        Me.dualPowerTable.Controls.Add(Me.Efficiency, 1, 10)
        Me.dualPowerTable.Location = New System.Drawing.Point(305, 102)
        Me.dualPowerTable.Name = "dualPowerTable"
        Me.dualPowerTable.RowCount = 11
        Me.dualPowerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.dualPowerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.dualPowerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.dualPowerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.dualPowerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.dualPowerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.dualPowerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.dualPowerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.dualPowerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.dualPowerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.dualPowerTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.dualPowerTable.Size = New System.Drawing.Size(229, 305)
        Me.dualPowerTable.TabIndex = 0
        '
        'PowerIn
        '
        Me.PowerIn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PowerIn.AutoSize = True
        Me.PowerIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerIn.Location = New System.Drawing.Point(154, 8)
        Me.PowerIn.Name = "PowerIn"
        Me.PowerIn.Padding = New System.Windows.Forms.Padding(1)
        Me.PowerIn.Size = New System.Drawing.Size(33, 17)
        Me.PowerIn.TabIndex = 1
        Me.PowerIn.Text = "0.00"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel6.Controls.Add(Me.lbEfficiency)
        Me.Panel6.Location = New System.Drawing.Point(5, 275)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(104, 24)
        Me.Panel6.TabIndex = 9
        '
        'lbEfficiency
        '
        Me.lbEfficiency.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbEfficiency.AutoSize = True
        Me.lbEfficiency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbEfficiency.Location = New System.Drawing.Point(24, 3)
        Me.lbEfficiency.Name = "lbEfficiency"
        Me.lbEfficiency.Size = New System.Drawing.Size(58, 15)
        Me.lbEfficiency.TabIndex = 11
        Me.lbEfficiency.Text = "Efficiency"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.lbPowerIn)
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(104, 24)
        Me.Panel1.TabIndex = 1
        '
        'lbPowerIn
        '
        Me.lbPowerIn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbPowerIn.AutoSize = True
        Me.lbPowerIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPowerIn.Location = New System.Drawing.Point(26, 3)
        Me.lbPowerIn.Name = "lbPowerIn"
        Me.lbPowerIn.Size = New System.Drawing.Size(55, 15)
        Me.lbPowerIn.TabIndex = 2
        Me.lbPowerIn.Text = "Power In"
        Me.lbPowerIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel7.Controls.Add(Me.lbtPFOut)
        Me.Panel7.Location = New System.Drawing.Point(5, 236)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(104, 24)
        Me.Panel7.TabIndex = 8
        '
        'lbtPFOut
        '
        Me.lbtPFOut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbtPFOut.AutoSize = True
        Me.lbtPFOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtPFOut.Location = New System.Drawing.Point(30, 3)
        Me.lbtPFOut.Name = "lbtPFOut"
        Me.lbtPFOut.Size = New System.Drawing.Size(47, 15)
        Me.lbtPFOut.TabIndex = 12
        Me.lbtPFOut.Text = "tPF Out"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel8.Controls.Add(Me.lbVAROut)
        Me.Panel8.Location = New System.Drawing.Point(5, 204)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(104, 24)
        Me.Panel8.TabIndex = 7
        '
        'lbVAROut
        '
        Me.lbVAROut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbVAROut.AutoSize = True
        Me.lbVAROut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbVAROut.Location = New System.Drawing.Point(27, 3)
        Me.lbVAROut.Name = "lbVAROut"
        Me.lbVAROut.Size = New System.Drawing.Size(52, 15)
        Me.lbVAROut.TabIndex = 13
        Me.lbVAROut.Text = "VAR Out"
        '
        'VAIn
        '
        Me.VAIn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VAIn.AutoSize = True
        Me.VAIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VAIn.Location = New System.Drawing.Point(154, 40)
        Me.VAIn.Name = "VAIn"
        Me.VAIn.Padding = New System.Windows.Forms.Padding(1)
        Me.VAIn.Size = New System.Drawing.Size(33, 17)
        Me.VAIn.TabIndex = 2
        Me.VAIn.Text = "0.00"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel9.Controls.Add(Me.lbVAOut)
        Me.Panel9.Location = New System.Drawing.Point(5, 172)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(104, 24)
        Me.Panel9.TabIndex = 6
        '
        'lbVAOut
        '
        Me.lbVAOut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbVAOut.AutoSize = True
        Me.lbVAOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbVAOut.Location = New System.Drawing.Point(32, 3)
        Me.lbVAOut.Name = "lbVAOut"
        Me.lbVAOut.Size = New System.Drawing.Size(43, 15)
        Me.lbVAOut.TabIndex = 14
        Me.lbVAOut.Text = "VA Out"
        '
        'VARIn
        '
        Me.VARIn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VARIn.AutoSize = True
        Me.VARIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VARIn.Location = New System.Drawing.Point(154, 72)
        Me.VARIn.Name = "VARIn"
        Me.VARIn.Padding = New System.Windows.Forms.Padding(1)
        Me.VARIn.Size = New System.Drawing.Size(33, 17)
        Me.VARIn.TabIndex = 3
        Me.VARIn.Text = "0.00"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel4.Controls.Add(Me.lbPowerOut)
        Me.Panel4.Location = New System.Drawing.Point(5, 140)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(104, 24)
        Me.Panel4.TabIndex = 5
        '
        'lbPowerOut
        '
        Me.lbPowerOut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbPowerOut.AutoSize = True
        Me.lbPowerOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPowerOut.Location = New System.Drawing.Point(21, 3)
        Me.lbPowerOut.Name = "lbPowerOut"
        Me.lbPowerOut.Size = New System.Drawing.Size(64, 15)
        Me.lbPowerOut.TabIndex = 15
        Me.lbPowerOut.Text = "Power Out"
        '
        'tPFIn
        '
        Me.tPFIn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tPFIn.AutoSize = True
        Me.tPFIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPFIn.Location = New System.Drawing.Point(154, 104)
        Me.tPFIn.Name = "tPFIn"
        Me.tPFIn.Padding = New System.Windows.Forms.Padding(1)
        Me.tPFIn.Size = New System.Drawing.Size(33, 17)
        Me.tPFIn.TabIndex = 4
        Me.tPFIn.Text = "0.00"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel5.Controls.Add(Me.lbtPFIn)
        Me.Panel5.Location = New System.Drawing.Point(5, 101)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(104, 24)
        Me.Panel5.TabIndex = 4
        '
        'lbtPFIn
        '
        Me.lbtPFIn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbtPFIn.AutoSize = True
        Me.lbtPFIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtPFIn.Location = New System.Drawing.Point(34, 3)
        Me.lbtPFIn.Name = "lbtPFIn"
        Me.lbtPFIn.Size = New System.Drawing.Size(38, 15)
        Me.lbtPFIn.TabIndex = 16
        Me.lbtPFIn.Text = "tPF In"
        '
        'tPFOut
        '
        Me.tPFOut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tPFOut.AutoSize = True
        Me.tPFOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tPFOut.Location = New System.Drawing.Point(154, 239)
        Me.tPFOut.Name = "tPFOut"
        Me.tPFOut.Padding = New System.Windows.Forms.Padding(1)
        Me.tPFOut.Size = New System.Drawing.Size(33, 17)
        Me.tPFOut.TabIndex = 8
        Me.tPFOut.Text = "0.00"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel3.Controls.Add(Me.lbVARIn)
        Me.Panel3.Location = New System.Drawing.Point(5, 69)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(104, 24)
        Me.Panel3.TabIndex = 3
        '
        'lbVARIn
        '
        Me.lbVARIn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbVARIn.AutoSize = True
        Me.lbVARIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbVARIn.Location = New System.Drawing.Point(32, 3)
        Me.lbVARIn.Name = "lbVARIn"
        Me.lbVARIn.Size = New System.Drawing.Size(43, 15)
        Me.lbVARIn.TabIndex = 17
        Me.lbVARIn.Text = "VAR In"
        Me.lbVARIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VAROut
        '
        Me.VAROut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VAROut.AutoSize = True
        Me.VAROut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VAROut.Location = New System.Drawing.Point(154, 207)
        Me.VAROut.Name = "VAROut"
        Me.VAROut.Padding = New System.Windows.Forms.Padding(1)
        Me.VAROut.Size = New System.Drawing.Size(33, 17)
        Me.VAROut.TabIndex = 7
        Me.VAROut.Text = "0.00"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel2.Controls.Add(Me.lbVAIn)
        Me.Panel2.Location = New System.Drawing.Point(5, 37)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(104, 24)
        Me.Panel2.TabIndex = 2
        '
        'lbVAIn
        '
        Me.lbVAIn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbVAIn.AutoSize = True
        Me.lbVAIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbVAIn.Location = New System.Drawing.Point(36, 3)
        Me.lbVAIn.Name = "lbVAIn"
        Me.lbVAIn.Size = New System.Drawing.Size(34, 15)
        Me.lbVAIn.TabIndex = 10
        Me.lbVAIn.Text = "VA In"
        '
        'VAOut
        '
        Me.VAOut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.VAOut.AutoSize = True
        Me.VAOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VAOut.Location = New System.Drawing.Point(154, 175)
        Me.VAOut.Name = "VAOut"
        Me.VAOut.Padding = New System.Windows.Forms.Padding(1)
        Me.VAOut.Size = New System.Drawing.Size(33, 17)
        Me.VAOut.TabIndex = 6
        Me.VAOut.Text = "0.00"
        '
        'PowerOut
        '
        Me.PowerOut.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PowerOut.AutoSize = True
        Me.PowerOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PowerOut.Location = New System.Drawing.Point(154, 143)
        Me.PowerOut.Name = "PowerOut"
        Me.PowerOut.Padding = New System.Windows.Forms.Padding(1)
        Me.PowerOut.Size = New System.Drawing.Size(33, 17)
        Me.PowerOut.TabIndex = 5
        Me.PowerOut.Text = "0.00"
        '
        'Efficiency
        '
        Me.Efficiency.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Efficiency.AutoSize = True
        Me.Efficiency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Efficiency.Location = New System.Drawing.Point(154, 279)
        Me.Efficiency.Name = "Efficiency"
        Me.Efficiency.Padding = New System.Windows.Forms.Padding(1)
        Me.Efficiency.Size = New System.Drawing.Size(33, 17)
        Me.Efficiency.TabIndex = 9
        Me.Efficiency.Text = "0.00"
        Me.Efficiency.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DualPowerTimer
        '
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Outset]
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel20, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.V1in, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.V2in, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.V3in, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel26, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel27, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel25, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel24, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel23, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.I1in, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.I2in, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.I3in, 1, 5)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(12, 33)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(229, 192)
        Me.TableLayoutPanel2.TabIndex = 2
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel20.Controls.Add(Me.Label20)
        Me.Panel20.Location = New System.Drawing.Point(5, 5)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(105, 24)
        Me.Panel20.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(43, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(21, 15)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "L1"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V1in
        '
        Me.V1in.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.V1in.AutoSize = True
        Me.V1in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V1in.Location = New System.Drawing.Point(155, 9)
        Me.V1in.Name = "V1in"
        Me.V1in.Size = New System.Drawing.Size(31, 15)
        Me.V1in.TabIndex = 1
        Me.V1in.Text = "0.00"
        '
        'V2in
        '
        Me.V2in.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.V2in.AutoSize = True
        Me.V2in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V2in.Location = New System.Drawing.Point(155, 41)
        Me.V2in.Name = "V2in"
        Me.V2in.Size = New System.Drawing.Size(31, 15)
        Me.V2in.TabIndex = 2
        Me.V2in.Text = "0.00"
        '
        'V3in
        '
        Me.V3in.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.V3in.AutoSize = True
        Me.V3in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V3in.Location = New System.Drawing.Point(155, 73)
        Me.V3in.Name = "V3in"
        Me.V3in.Size = New System.Drawing.Size(31, 15)
        Me.V3in.TabIndex = 3
        Me.V3in.Text = "0.00"
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel26.Controls.Add(Me.Label31)
        Me.Panel26.Location = New System.Drawing.Point(5, 69)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(105, 24)
        Me.Panel26.TabIndex = 3
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(43, 3)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(21, 15)
        Me.Label31.TabIndex = 17
        Me.Label31.Text = "L3"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel27.Controls.Add(Me.Label33)
        Me.Panel27.Location = New System.Drawing.Point(5, 37)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(105, 24)
        Me.Panel27.TabIndex = 2
        '
        'Label33
        '
        Me.Label33.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(43, 3)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(21, 15)
        Me.Label33.TabIndex = 10
        Me.Label33.Text = "L2"
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel25.Controls.Add(Me.Label29)
        Me.Panel25.Location = New System.Drawing.Point(5, 101)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(105, 24)
        Me.Panel25.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(45, 3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(17, 15)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "I1"
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel24.Controls.Add(Me.Label27)
        Me.Panel24.Location = New System.Drawing.Point(5, 133)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(105, 24)
        Me.Panel24.TabIndex = 5
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(45, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(17, 15)
        Me.Label27.TabIndex = 15
        Me.Label27.Text = "I2"
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel23.Controls.Add(Me.Label25)
        Me.Panel23.Location = New System.Drawing.Point(5, 165)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(105, 24)
        Me.Panel23.TabIndex = 6
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(45, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(17, 15)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "I3"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'I1in
        '
        Me.I1in.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.I1in.AutoSize = True
        Me.I1in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.I1in.Location = New System.Drawing.Point(155, 105)
        Me.I1in.Name = "I1in"
        Me.I1in.Size = New System.Drawing.Size(31, 15)
        Me.I1in.TabIndex = 4
        Me.I1in.Text = "0.00"
        '
        'I2in
        '
        Me.I2in.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.I2in.AutoSize = True
        Me.I2in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.I2in.Location = New System.Drawing.Point(155, 137)
        Me.I2in.Name = "I2in"
        Me.I2in.Size = New System.Drawing.Size(31, 15)
        Me.I2in.TabIndex = 5
        Me.I2in.Text = "0.00"
        '
        'I3in
        '
        Me.I3in.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.I3in.AutoSize = True
        Me.I3in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.I3in.Location = New System.Drawing.Point(155, 169)
        Me.I3in.Name = "I3in"
        Me.I3in.Size = New System.Drawing.Size(31, 15)
        Me.I3in.TabIndex = 6
        Me.I3in.Text = "0.00"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Outset]
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel10, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.V1out, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.V2out, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.V3out, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel12, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel13, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel14, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel15, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel16, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.I1out, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.I2out, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.I3out, 1, 5)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 256)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(229, 192)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel10.Controls.Add(Me.Label1)
        Me.Panel10.Location = New System.Drawing.Point(5, 5)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(105, 24)
        Me.Panel10.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(43, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "L1'"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'V1out
        '
        Me.V1out.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.V1out.AutoSize = True
        Me.V1out.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V1out.Location = New System.Drawing.Point(155, 9)
        Me.V1out.Name = "V1out"
        Me.V1out.Size = New System.Drawing.Size(31, 15)
        Me.V1out.TabIndex = 1
        Me.V1out.Text = "0.00"
        '
        'V2out
        '
        Me.V2out.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.V2out.AutoSize = True
        Me.V2out.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V2out.Location = New System.Drawing.Point(155, 41)
        Me.V2out.Name = "V2out"
        Me.V2out.Size = New System.Drawing.Size(31, 15)
        Me.V2out.TabIndex = 2
        Me.V2out.Text = "0.00"
        '
        'V3out
        '
        Me.V3out.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.V3out.AutoSize = True
        Me.V3out.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V3out.Location = New System.Drawing.Point(155, 73)
        Me.V3out.Name = "V3out"
        Me.V3out.Size = New System.Drawing.Size(31, 15)
        Me.V3out.TabIndex = 3
        Me.V3out.Text = "0.00"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel12.Controls.Add(Me.Label6)
        Me.Panel12.Location = New System.Drawing.Point(5, 69)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(105, 24)
        Me.Panel12.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(43, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 15)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "L3'"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel13.Controls.Add(Me.Label7)
        Me.Panel13.Location = New System.Drawing.Point(5, 37)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(105, 24)
        Me.Panel13.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(43, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 15)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "L2'"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel14.Controls.Add(Me.Label8)
        Me.Panel14.Location = New System.Drawing.Point(5, 101)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(105, 24)
        Me.Panel14.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(45, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 15)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "I1'"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel15.Controls.Add(Me.Label9)
        Me.Panel15.Location = New System.Drawing.Point(5, 133)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(105, 24)
        Me.Panel15.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(45, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 15)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "I2'"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel16.Controls.Add(Me.Label10)
        Me.Panel16.Location = New System.Drawing.Point(5, 165)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(105, 24)
        Me.Panel16.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(45, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 15)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "I3'"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'I1out
        '
        Me.I1out.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.I1out.AutoSize = True
        Me.I1out.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.I1out.Location = New System.Drawing.Point(155, 105)
        Me.I1out.Name = "I1out"
        Me.I1out.Size = New System.Drawing.Size(31, 15)
        Me.I1out.TabIndex = 4
        Me.I1out.Text = "0.00"
        '
        'I2out
        '
        Me.I2out.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.I2out.AutoSize = True
        Me.I2out.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.I2out.Location = New System.Drawing.Point(155, 137)
        Me.I2out.Name = "I2out"
        Me.I2out.Size = New System.Drawing.Size(31, 15)
        Me.I2out.TabIndex = 5
        Me.I2out.Text = "0.00"
        '
        'I3out
        '
        Me.I3out.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.I3out.AutoSize = True
        Me.I3out.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.I3out.Location = New System.Drawing.Point(155, 169)
        Me.I3out.Name = "I3out"
        Me.I3out.Size = New System.Drawing.Size(31, 15)
        Me.I3out.TabIndex = 6
        Me.I3out.Text = "0.00"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(104, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Input"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(98, 237)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Output"
        '
        'DualPower
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(557, 503)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.dualPowerTable)
        Me.DoubleBuffered = True
        Me.Name = "DualPower"
        Me.ShowIcon = False
        Me.Text = "Dual Power"
        Me.dualPowerTable.ResumeLayout(False)
        Me.dualPowerTable.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbVAIn As System.Windows.Forms.Label
    Friend WithEvents lbEfficiency As System.Windows.Forms.Label
    Friend WithEvents PowerIn As System.Windows.Forms.Label
    Friend WithEvents lbtPFOut As System.Windows.Forms.Label
    Friend WithEvents VAIn As System.Windows.Forms.Label
    Friend WithEvents lbVAROut As System.Windows.Forms.Label
    Friend WithEvents VARIn As System.Windows.Forms.Label
    Friend WithEvents lbVAOut As System.Windows.Forms.Label
    Friend WithEvents tPFIn As System.Windows.Forms.Label
    Friend WithEvents lbPowerOut As System.Windows.Forms.Label
    Friend WithEvents PowerOut As System.Windows.Forms.Label
    Friend WithEvents lbtPFIn As System.Windows.Forms.Label
    Friend WithEvents VAOut As System.Windows.Forms.Label
    Friend WithEvents lbVARIn As System.Windows.Forms.Label
    Friend WithEvents VAROut As System.Windows.Forms.Label
    Friend WithEvents tPFOut As System.Windows.Forms.Label
    Friend WithEvents Efficiency As System.Windows.Forms.Label
    Friend WithEvents lbPowerIn As System.Windows.Forms.Label
    Friend WithEvents DualPowerTimer As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents V1in As System.Windows.Forms.Label
    Friend WithEvents V2in As System.Windows.Forms.Label
    Friend WithEvents V3in As System.Windows.Forms.Label
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents I1in As System.Windows.Forms.Label
    Friend WithEvents I2in As System.Windows.Forms.Label
    Friend WithEvents I3in As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents V1out As System.Windows.Forms.Label
    Friend WithEvents V2out As System.Windows.Forms.Label
    Friend WithEvents V3out As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents I1out As System.Windows.Forms.Label
    Friend WithEvents I2out As System.Windows.Forms.Label
    Friend WithEvents I3out As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents dualPowerTable As MyNameSpace.DBLayoutPanel
    Friend WithEvents TableLayoutPanel2 As MyNameSpace.DBLayoutPanel
    Friend WithEvents TableLayoutPanel1 As MyNameSpace.DBLayoutPanel
End Class
