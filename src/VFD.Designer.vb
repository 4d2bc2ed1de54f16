<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VFD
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
        Me.VFDTable = New TalvoDex.MyNameSpace.DBLayoutPanel(Me.components)
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lbL15 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbL13 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lbL14 = New System.Windows.Forms.Label()
        Me.Amp6 = New System.Windows.Forms.Label()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.lbL11 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lbL12 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbL17 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lbL19 = New System.Windows.Forms.Label()
        Me.Rip6 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lbL18 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lbL16 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Avg6 = New System.Windows.Forms.Label()
        Me.Avg7 = New System.Windows.Forms.Label()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.lbL7 = New System.Windows.Forms.Label()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.lbL6 = New System.Windows.Forms.Label()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.lbL8 = New System.Windows.Forms.Label()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.lbL9 = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.lbL10 = New System.Windows.Forms.Label()
        Me.Avg8 = New System.Windows.Forms.Label()
        Me.Avg9 = New System.Windows.Forms.Label()
        Me.Avg10 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.lbL23 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.lbL21 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.lbL22 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lbL20 = New System.Windows.Forms.Label()
        Me.Amp7 = New System.Windows.Forms.Label()
        Me.Rip7 = New System.Windows.Forms.Label()
        Me.Amp8 = New System.Windows.Forms.Label()
        Me.Rip8 = New System.Windows.Forms.Label()
        Me.Amp9 = New System.Windows.Forms.Label()
        Me.Rip9 = New System.Windows.Forms.Label()
        Me.Amp10 = New System.Windows.Forms.Label()
        Me.Rip10 = New System.Windows.Forms.Label()
        Me.Avg11 = New System.Windows.Forms.Label()
        Me.Amp11 = New System.Windows.Forms.Label()
        Me.Rip11 = New System.Windows.Forms.Label()
        Me.Avg12 = New System.Windows.Forms.Label()
        Me.Amp12 = New System.Windows.Forms.Label()
        Me.Rip12 = New System.Windows.Forms.Label()
        Me.Avg13 = New System.Windows.Forms.Label()
        Me.Amp13 = New System.Windows.Forms.Label()
        Me.Rip13 = New System.Windows.Forms.Label()
        Me.Avg14 = New System.Windows.Forms.Label()
        Me.Amp14 = New System.Windows.Forms.Label()
        Me.Rip14 = New System.Windows.Forms.Label()
        Me.Avg15 = New System.Windows.Forms.Label()
        Me.Amp15 = New System.Windows.Forms.Label()
        Me.Rip15 = New System.Windows.Forms.Label()
        Me.Avg16 = New System.Windows.Forms.Label()
        Me.Amp16 = New System.Windows.Forms.Label()
        Me.Rip16 = New System.Windows.Forms.Label()
        Me.Avg17 = New System.Windows.Forms.Label()
        Me.Amp17 = New System.Windows.Forms.Label()
        Me.Rip17 = New System.Windows.Forms.Label()
        Me.Avg18 = New System.Windows.Forms.Label()
        Me.Amp18 = New System.Windows.Forms.Label()
        Me.Rip18 = New System.Windows.Forms.Label()
        Me.Avg19 = New System.Windows.Forms.Label()
        Me.Amp19 = New System.Windows.Forms.Label()
        Me.Rip19 = New System.Windows.Forms.Label()
        Me.Avg20 = New System.Windows.Forms.Label()
        Me.Amp20 = New System.Windows.Forms.Label()
        Me.Rip20 = New System.Windows.Forms.Label()
        Me.Avg21 = New System.Windows.Forms.Label()
        Me.Amp21 = New System.Windows.Forms.Label()
        Me.Rip22 = New System.Windows.Forms.Label()
        Me.Avg22 = New System.Windows.Forms.Label()
        Me.Amp22 = New System.Windows.Forms.Label()
        Me.Rip21 = New System.Windows.Forms.Label()
        Me.Avg23 = New System.Windows.Forms.Label()
        Me.Amp23 = New System.Windows.Forms.Label()
        Me.Rip23 = New System.Windows.Forms.Label()
        Me.VFDTimer = New System.Windows.Forms.Timer(Me.components)
        Me.VFDTable.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.SuspendLayout()
        '
        'VFDTable
        '
        Me.VFDTable.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.VFDTable.ColumnCount = 4
        Me.VFDTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.VFDTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.VFDTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.VFDTable.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 102.0!))
        Me.VFDTable.Controls.Add(Me.Avg21, 1, 16)
        Me.VFDTable.Controls.Add(Me.Rip22, 3, 17)
        Me.VFDTable.Controls.Add(Me.Rip21, 3, 16)
        Me.VFDTable.Controls.Add(Me.Amp21, 2, 16)
        Me.VFDTable.Controls.Add(Me.Avg22, 1, 17)
        Me.VFDTable.Controls.Add(Me.Amp22, 2, 17)
        Me.VFDTable.Controls.Add(Me.Avg23, 1, 18)
        Me.VFDTable.Controls.Add(Me.Amp23, 2, 18)
        Me.VFDTable.Controls.Add(Me.Rip23, 3, 18)
        Me.VFDTable.Controls.Add(Me.Avg16, 1, 11)
        Me.VFDTable.Controls.Add(Me.Amp16, 2, 11)
        Me.VFDTable.Controls.Add(Me.Rip16, 3, 11)
        Me.VFDTable.Controls.Add(Me.Avg17, 1, 12)
        Me.VFDTable.Controls.Add(Me.Amp17, 2, 12)
        Me.VFDTable.Controls.Add(Me.Rip17, 3, 12)
        Me.VFDTable.Controls.Add(Me.Avg18, 1, 13)
        Me.VFDTable.Controls.Add(Me.Amp18, 2, 13)
        Me.VFDTable.Controls.Add(Me.Rip18, 3, 13)
        Me.VFDTable.Controls.Add(Me.Avg19, 1, 14)
        Me.VFDTable.Controls.Add(Me.Amp19, 2, 14)
        Me.VFDTable.Controls.Add(Me.Rip19, 3, 14)
        Me.VFDTable.Controls.Add(Me.Avg20, 1, 15)
        Me.VFDTable.Controls.Add(Me.Amp20, 2, 15)
        Me.VFDTable.Controls.Add(Me.Rip20, 3, 15)
        Me.VFDTable.Controls.Add(Me.Avg11, 1, 6)
        Me.VFDTable.Controls.Add(Me.Amp11, 2, 6)
        Me.VFDTable.Controls.Add(Me.Rip11, 3, 6)
        Me.VFDTable.Controls.Add(Me.Avg12, 1, 7)
        Me.VFDTable.Controls.Add(Me.Amp12, 2, 7)
        Me.VFDTable.Controls.Add(Me.Rip12, 3, 7)
        Me.VFDTable.Controls.Add(Me.Avg13, 1, 8)
        Me.VFDTable.Controls.Add(Me.Amp13, 2, 8)
        Me.VFDTable.Controls.Add(Me.Rip13, 3, 8)
        Me.VFDTable.Controls.Add(Me.Avg14, 1, 9)
        Me.VFDTable.Controls.Add(Me.Amp14, 2, 9)
        Me.VFDTable.Controls.Add(Me.Rip14, 3, 9)
        Me.VFDTable.Controls.Add(Me.Avg15, 1, 10)
        Me.VFDTable.Controls.Add(Me.Amp15, 2, 10)
        Me.VFDTable.Controls.Add(Me.Rip15, 3, 10)
        Me.VFDTable.Controls.Add(Me.Rip10, 3, 5)
        Me.VFDTable.Controls.Add(Me.Amp7, 2, 2)
        Me.VFDTable.Controls.Add(Me.Rip7, 3, 2)
        Me.VFDTable.Controls.Add(Me.Amp8, 2, 3)
        Me.VFDTable.Controls.Add(Me.Rip8, 3, 3)
        Me.VFDTable.Controls.Add(Me.Amp9, 2, 4)
        Me.VFDTable.Controls.Add(Me.Rip9, 3, 4)
        Me.VFDTable.Controls.Add(Me.Amp10, 2, 5)
        Me.VFDTable.Controls.Add(Me.Panel9, 0, 18)
        Me.VFDTable.Controls.Add(Me.Panel7, 0, 10)
        Me.VFDTable.Controls.Add(Me.Panel11, 0, 17)
        Me.VFDTable.Controls.Add(Me.Panel10, 0, 16)
        Me.VFDTable.Controls.Add(Me.Panel1, 0, 8)
        Me.VFDTable.Controls.Add(Me.Panel8, 0, 9)
        Me.VFDTable.Controls.Add(Me.Panel12, 0, 15)
        Me.VFDTable.Controls.Add(Me.Amp6, 2, 1)
        Me.VFDTable.Controls.Add(Me.Panel20, 0, 6)
        Me.VFDTable.Controls.Add(Me.Panel6, 0, 7)
        Me.VFDTable.Controls.Add(Me.Panel2, 0, 12)
        Me.VFDTable.Controls.Add(Me.Panel5, 0, 14)
        Me.VFDTable.Controls.Add(Me.Rip6, 3, 1)
        Me.VFDTable.Controls.Add(Me.Panel4, 0, 13)
        Me.VFDTable.Controls.Add(Me.Label4, 3, 0)
        Me.VFDTable.Controls.Add(Me.Label3, 1, 0)
        Me.VFDTable.Controls.Add(Me.Panel3, 0, 11)
        Me.VFDTable.Controls.Add(Me.Label1, 2, 0)
        Me.VFDTable.Controls.Add(Me.Label2, 0, 0)
        Me.VFDTable.Controls.Add(Me.Avg6, 1, 1)
        Me.VFDTable.Controls.Add(Me.Avg7, 1, 2)
        Me.VFDTable.Controls.Add(Me.Panel26, 0, 2)
        Me.VFDTable.Controls.Add(Me.Panel27, 0, 1)
        Me.VFDTable.Controls.Add(Me.Panel25, 0, 3)
        Me.VFDTable.Controls.Add(Me.Panel24, 0, 4)
        Me.VFDTable.Controls.Add(Me.Panel23, 0, 5)
        Me.VFDTable.Controls.Add(Me.Avg8, 1, 3)
        Me.VFDTable.Controls.Add(Me.Avg9, 1, 4)
        Me.VFDTable.Controls.Add(Me.Avg10, 1, 5)
        Me.VFDTable.Location = New System.Drawing.Point(12, 12)
        Me.VFDTable.Name = "VFDTable"
        Me.VFDTable.RowCount = 19
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.VFDTable.Size = New System.Drawing.Size(400, 520)
        Me.VFDTable.TabIndex = 3
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel7.Controls.Add(Me.lbL15)
        Me.Panel7.Location = New System.Drawing.Point(5, 280)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(94, 19)
        Me.Panel7.TabIndex = 13
        '
        'lbL15
        '
        Me.lbL15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL15.AutoSize = True
        Me.lbL15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbL15.Location = New System.Drawing.Point(38, 1)
        Me.lbL15.Name = "lbL15"
        Me.lbL15.Size = New System.Drawing.Size(28, 15)
        Me.lbL15.TabIndex = 2
        Me.lbL15.Text = "L15"
        Me.lbL15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.lbL13)
        Me.Panel1.Location = New System.Drawing.Point(5, 226)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(94, 19)
        Me.Panel1.TabIndex = 7
        '
        'lbL13
        '
        Me.lbL13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL13.AutoSize = True
        Me.lbL13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbL13.Location = New System.Drawing.Point(38, 1)
        Me.lbL13.Name = "lbL13"
        Me.lbL13.Size = New System.Drawing.Size(28, 15)
        Me.lbL13.TabIndex = 2
        Me.lbL13.Text = "L13"
        Me.lbL13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel8.Controls.Add(Me.lbL14)
        Me.Panel8.Location = New System.Drawing.Point(5, 253)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(94, 19)
        Me.Panel8.TabIndex = 14
        '
        'lbL14
        '
        Me.lbL14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL14.AutoSize = True
        Me.lbL14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL14.Location = New System.Drawing.Point(38, 1)
        Me.lbL14.Name = "lbL14"
        Me.lbL14.Size = New System.Drawing.Size(28, 15)
        Me.lbL14.TabIndex = 14
        Me.lbL14.Text = "L14"
        Me.lbL14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Amp6
        '
        Me.Amp6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp6.AutoSize = True
        Me.Amp6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp6.Location = New System.Drawing.Point(240, 39)
        Me.Amp6.Name = "Amp6"
        Me.Amp6.Size = New System.Drawing.Size(31, 15)
        Me.Amp6.TabIndex = 4
        Me.Amp6.Text = "0.00"
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel20.Controls.Add(Me.lbL11)
        Me.Panel20.Location = New System.Drawing.Point(5, 172)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(94, 19)
        Me.Panel20.TabIndex = 1
        '
        'lbL11
        '
        Me.lbL11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL11.AutoSize = True
        Me.lbL11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbL11.Location = New System.Drawing.Point(38, 1)
        Me.lbL11.Name = "lbL11"
        Me.lbL11.Size = New System.Drawing.Size(28, 15)
        Me.lbL11.TabIndex = 2
        Me.lbL11.Text = "L11"
        Me.lbL11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel6.Controls.Add(Me.lbL12)
        Me.Panel6.Location = New System.Drawing.Point(5, 199)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(94, 19)
        Me.Panel6.TabIndex = 12
        '
        'lbL12
        '
        Me.lbL12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL12.AutoSize = True
        Me.lbL12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL12.Location = New System.Drawing.Point(38, 1)
        Me.lbL12.Name = "lbL12"
        Me.lbL12.Size = New System.Drawing.Size(28, 15)
        Me.lbL12.TabIndex = 14
        Me.lbL12.Text = "L12"
        Me.lbL12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel2.Controls.Add(Me.lbL17)
        Me.Panel2.Location = New System.Drawing.Point(5, 334)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(94, 19)
        Me.Panel2.TabIndex = 9
        '
        'lbL17
        '
        Me.lbL17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL17.AutoSize = True
        Me.lbL17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL17.Location = New System.Drawing.Point(38, 1)
        Me.lbL17.Name = "lbL17"
        Me.lbL17.Size = New System.Drawing.Size(28, 15)
        Me.lbL17.TabIndex = 17
        Me.lbL17.Text = "L17"
        Me.lbL17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel5.Controls.Add(Me.lbL19)
        Me.Panel5.Location = New System.Drawing.Point(5, 388)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(94, 19)
        Me.Panel5.TabIndex = 11
        '
        'lbL19
        '
        Me.lbL19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL19.AutoSize = True
        Me.lbL19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL19.Location = New System.Drawing.Point(40, 1)
        Me.lbL19.Name = "lbL19"
        Me.lbL19.Size = New System.Drawing.Size(28, 15)
        Me.lbL19.TabIndex = 15
        Me.lbL19.Text = "L19"
        Me.lbL19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rip6
        '
        Me.Rip6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip6.AutoSize = True
        Me.Rip6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip6.Location = New System.Drawing.Point(343, 39)
        Me.Rip6.Name = "Rip6"
        Me.Rip6.Size = New System.Drawing.Size(31, 15)
        Me.Rip6.TabIndex = 1
        Me.Rip6.Text = "0.00"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel4.Controls.Add(Me.lbL18)
        Me.Panel4.Location = New System.Drawing.Point(5, 361)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(94, 19)
        Me.Panel4.TabIndex = 10
        '
        'lbL18
        '
        Me.lbL18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL18.AutoSize = True
        Me.lbL18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL18.Location = New System.Drawing.Point(40, 1)
        Me.lbL18.Name = "lbL18"
        Me.lbL18.Size = New System.Drawing.Size(28, 15)
        Me.lbL18.TabIndex = 16
        Me.lbL18.Text = "L18"
        Me.lbL18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.Location = New System.Drawing.Point(332, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Ripple"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(120, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Average"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel3.Controls.Add(Me.lbL16)
        Me.Panel3.Location = New System.Drawing.Point(5, 307)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(94, 19)
        Me.Panel3.TabIndex = 8
        '
        'lbL16
        '
        Me.lbL16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL16.AutoSize = True
        Me.lbL16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL16.Location = New System.Drawing.Point(38, 1)
        Me.lbL16.Name = "lbL16"
        Me.lbL16.Size = New System.Drawing.Size(28, 15)
        Me.lbL16.TabIndex = 10
        Me.lbL16.Text = "L16"
        Me.lbL16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(217, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Amplitude"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label2.Location = New System.Drawing.Point(28, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Meter"
        '
        'Avg6
        '
        Me.Avg6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg6.AutoSize = True
        Me.Avg6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg6.Location = New System.Drawing.Point(138, 39)
        Me.Avg6.Name = "Avg6"
        Me.Avg6.Size = New System.Drawing.Size(31, 15)
        Me.Avg6.TabIndex = 2
        Me.Avg6.Text = "0.00"
        '
        'Avg7
        '
        Me.Avg7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg7.AutoSize = True
        Me.Avg7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg7.Location = New System.Drawing.Point(138, 66)
        Me.Avg7.Name = "Avg7"
        Me.Avg7.Size = New System.Drawing.Size(31, 15)
        Me.Avg7.TabIndex = 3
        Me.Avg7.Text = "0.00"
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel26.Controls.Add(Me.lbL7)
        Me.Panel26.Location = New System.Drawing.Point(5, 64)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(94, 19)
        Me.Panel26.TabIndex = 3
        '
        'lbL7
        '
        Me.lbL7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL7.AutoSize = True
        Me.lbL7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL7.Location = New System.Drawing.Point(38, 1)
        Me.lbL7.Name = "lbL7"
        Me.lbL7.Size = New System.Drawing.Size(21, 15)
        Me.lbL7.TabIndex = 17
        Me.lbL7.Text = "L7"
        Me.lbL7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel27.Controls.Add(Me.lbL6)
        Me.Panel27.Location = New System.Drawing.Point(5, 37)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(94, 19)
        Me.Panel27.TabIndex = 2
        '
        'lbL6
        '
        Me.lbL6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL6.AutoSize = True
        Me.lbL6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL6.Location = New System.Drawing.Point(38, 1)
        Me.lbL6.Name = "lbL6"
        Me.lbL6.Size = New System.Drawing.Size(21, 15)
        Me.lbL6.TabIndex = 10
        Me.lbL6.Text = "L6"
        Me.lbL6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel25.Controls.Add(Me.lbL8)
        Me.Panel25.Location = New System.Drawing.Point(5, 91)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(94, 19)
        Me.Panel25.TabIndex = 4
        '
        'lbL8
        '
        Me.lbL8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL8.AutoSize = True
        Me.lbL8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL8.Location = New System.Drawing.Point(40, 1)
        Me.lbL8.Name = "lbL8"
        Me.lbL8.Size = New System.Drawing.Size(21, 15)
        Me.lbL8.TabIndex = 16
        Me.lbL8.Text = "L8"
        Me.lbL8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel24.Controls.Add(Me.lbL9)
        Me.Panel24.Location = New System.Drawing.Point(5, 118)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(94, 19)
        Me.Panel24.TabIndex = 5
        '
        'lbL9
        '
        Me.lbL9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL9.AutoSize = True
        Me.lbL9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL9.Location = New System.Drawing.Point(40, 1)
        Me.lbL9.Name = "lbL9"
        Me.lbL9.Size = New System.Drawing.Size(21, 15)
        Me.lbL9.TabIndex = 15
        Me.lbL9.Text = "L9"
        Me.lbL9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel23.Controls.Add(Me.lbL10)
        Me.Panel23.Location = New System.Drawing.Point(5, 145)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(94, 19)
        Me.Panel23.TabIndex = 6
        '
        'lbL10
        '
        Me.lbL10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL10.AutoSize = True
        Me.lbL10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL10.Location = New System.Drawing.Point(38, 1)
        Me.lbL10.Name = "lbL10"
        Me.lbL10.Size = New System.Drawing.Size(28, 15)
        Me.lbL10.TabIndex = 14
        Me.lbL10.Text = "L10"
        Me.lbL10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Avg8
        '
        Me.Avg8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg8.AutoSize = True
        Me.Avg8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg8.Location = New System.Drawing.Point(138, 93)
        Me.Avg8.Name = "Avg8"
        Me.Avg8.Size = New System.Drawing.Size(31, 15)
        Me.Avg8.TabIndex = 4
        Me.Avg8.Text = "0.00"
        '
        'Avg9
        '
        Me.Avg9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg9.AutoSize = True
        Me.Avg9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg9.Location = New System.Drawing.Point(138, 120)
        Me.Avg9.Name = "Avg9"
        Me.Avg9.Size = New System.Drawing.Size(31, 15)
        Me.Avg9.TabIndex = 5
        Me.Avg9.Text = "0.00"
        '
        'Avg10
        '
        Me.Avg10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg10.AutoSize = True
        Me.Avg10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg10.Location = New System.Drawing.Point(138, 147)
        Me.Avg10.Name = "Avg10"
        Me.Avg10.Size = New System.Drawing.Size(31, 15)
        Me.Avg10.TabIndex = 6
        Me.Avg10.Text = "0.00"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel9.Controls.Add(Me.lbL23)
        Me.Panel9.Location = New System.Drawing.Point(5, 496)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(94, 19)
        Me.Panel9.TabIndex = 15
        '
        'lbL23
        '
        Me.lbL23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL23.AutoSize = True
        Me.lbL23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbL23.Location = New System.Drawing.Point(38, 1)
        Me.lbL23.Name = "lbL23"
        Me.lbL23.Size = New System.Drawing.Size(28, 15)
        Me.lbL23.TabIndex = 2
        Me.lbL23.Text = "L23"
        Me.lbL23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel10.Controls.Add(Me.lbL21)
        Me.Panel10.Location = New System.Drawing.Point(5, 442)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(94, 19)
        Me.Panel10.TabIndex = 13
        '
        'lbL21
        '
        Me.lbL21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL21.AutoSize = True
        Me.lbL21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbL21.Location = New System.Drawing.Point(38, 1)
        Me.lbL21.Name = "lbL21"
        Me.lbL21.Size = New System.Drawing.Size(28, 15)
        Me.lbL21.TabIndex = 2
        Me.lbL21.Text = "L21"
        Me.lbL21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel11.Controls.Add(Me.lbL22)
        Me.Panel11.Location = New System.Drawing.Point(5, 469)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(94, 19)
        Me.Panel11.TabIndex = 16
        '
        'lbL22
        '
        Me.lbL22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL22.AutoSize = True
        Me.lbL22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL22.Location = New System.Drawing.Point(38, 1)
        Me.lbL22.Name = "lbL22"
        Me.lbL22.Size = New System.Drawing.Size(28, 15)
        Me.lbL22.TabIndex = 14
        Me.lbL22.Text = "L22"
        Me.lbL22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel12.Controls.Add(Me.lbL20)
        Me.Panel12.Location = New System.Drawing.Point(5, 415)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(94, 19)
        Me.Panel12.TabIndex = 14
        '
        'lbL20
        '
        Me.lbL20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbL20.AutoSize = True
        Me.lbL20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbL20.Location = New System.Drawing.Point(38, 1)
        Me.lbL20.Name = "lbL20"
        Me.lbL20.Size = New System.Drawing.Size(28, 15)
        Me.lbL20.TabIndex = 14
        Me.lbL20.Text = "L20"
        Me.lbL20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Amp7
        '
        Me.Amp7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp7.AutoSize = True
        Me.Amp7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp7.Location = New System.Drawing.Point(240, 66)
        Me.Amp7.Name = "Amp7"
        Me.Amp7.Size = New System.Drawing.Size(31, 15)
        Me.Amp7.TabIndex = 20
        Me.Amp7.Text = "0.00"
        '
        'Rip7
        '
        Me.Rip7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip7.AutoSize = True
        Me.Rip7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip7.Location = New System.Drawing.Point(343, 66)
        Me.Rip7.Name = "Rip7"
        Me.Rip7.Size = New System.Drawing.Size(31, 15)
        Me.Rip7.TabIndex = 17
        Me.Rip7.Text = "0.00"
        '
        'Amp8
        '
        Me.Amp8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp8.AutoSize = True
        Me.Amp8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp8.Location = New System.Drawing.Point(240, 93)
        Me.Amp8.Name = "Amp8"
        Me.Amp8.Size = New System.Drawing.Size(31, 15)
        Me.Amp8.TabIndex = 18
        Me.Amp8.Text = "0.00"
        '
        'Rip8
        '
        Me.Rip8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip8.AutoSize = True
        Me.Rip8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip8.Location = New System.Drawing.Point(343, 93)
        Me.Rip8.Name = "Rip8"
        Me.Rip8.Size = New System.Drawing.Size(31, 15)
        Me.Rip8.TabIndex = 19
        Me.Rip8.Text = "0.00"
        '
        'Amp9
        '
        Me.Amp9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp9.AutoSize = True
        Me.Amp9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp9.Location = New System.Drawing.Point(240, 120)
        Me.Amp9.Name = "Amp9"
        Me.Amp9.Size = New System.Drawing.Size(31, 15)
        Me.Amp9.TabIndex = 21
        Me.Amp9.Text = "0.00"
        '
        'Rip9
        '
        Me.Rip9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip9.AutoSize = True
        Me.Rip9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip9.Location = New System.Drawing.Point(343, 120)
        Me.Rip9.Name = "Rip9"
        Me.Rip9.Size = New System.Drawing.Size(31, 15)
        Me.Rip9.TabIndex = 22
        Me.Rip9.Text = "0.00"
        '
        'Amp10
        '
        Me.Amp10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp10.AutoSize = True
        Me.Amp10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp10.Location = New System.Drawing.Point(240, 147)
        Me.Amp10.Name = "Amp10"
        Me.Amp10.Size = New System.Drawing.Size(31, 15)
        Me.Amp10.TabIndex = 23
        Me.Amp10.Text = "0.00"
        '
        'Rip10
        '
        Me.Rip10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip10.AutoSize = True
        Me.Rip10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip10.Location = New System.Drawing.Point(343, 147)
        Me.Rip10.Name = "Rip10"
        Me.Rip10.Size = New System.Drawing.Size(31, 15)
        Me.Rip10.TabIndex = 24
        Me.Rip10.Text = "0.00"
        '
        'Avg11
        '
        Me.Avg11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg11.AutoSize = True
        Me.Avg11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg11.Location = New System.Drawing.Point(138, 174)
        Me.Avg11.Name = "Avg11"
        Me.Avg11.Size = New System.Drawing.Size(31, 15)
        Me.Avg11.TabIndex = 39
        Me.Avg11.Text = "0.00"
        '
        'Amp11
        '
        Me.Amp11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp11.AutoSize = True
        Me.Amp11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp11.Location = New System.Drawing.Point(240, 174)
        Me.Amp11.Name = "Amp11"
        Me.Amp11.Size = New System.Drawing.Size(31, 15)
        Me.Amp11.TabIndex = 35
        Me.Amp11.Text = "0.00"
        '
        'Rip11
        '
        Me.Rip11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip11.AutoSize = True
        Me.Rip11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip11.Location = New System.Drawing.Point(343, 174)
        Me.Rip11.Name = "Rip11"
        Me.Rip11.Size = New System.Drawing.Size(31, 15)
        Me.Rip11.TabIndex = 32
        Me.Rip11.Text = "0.00"
        '
        'Avg12
        '
        Me.Avg12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg12.AutoSize = True
        Me.Avg12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg12.Location = New System.Drawing.Point(138, 201)
        Me.Avg12.Name = "Avg12"
        Me.Avg12.Size = New System.Drawing.Size(31, 15)
        Me.Avg12.TabIndex = 33
        Me.Avg12.Text = "0.00"
        '
        'Amp12
        '
        Me.Amp12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp12.AutoSize = True
        Me.Amp12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp12.Location = New System.Drawing.Point(240, 201)
        Me.Amp12.Name = "Amp12"
        Me.Amp12.Size = New System.Drawing.Size(31, 15)
        Me.Amp12.TabIndex = 34
        Me.Amp12.Text = "0.00"
        '
        'Rip12
        '
        Me.Rip12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip12.AutoSize = True
        Me.Rip12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip12.Location = New System.Drawing.Point(343, 201)
        Me.Rip12.Name = "Rip12"
        Me.Rip12.Size = New System.Drawing.Size(31, 15)
        Me.Rip12.TabIndex = 36
        Me.Rip12.Text = "0.00"
        '
        'Avg13
        '
        Me.Avg13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg13.AutoSize = True
        Me.Avg13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg13.Location = New System.Drawing.Point(138, 228)
        Me.Avg13.Name = "Avg13"
        Me.Avg13.Size = New System.Drawing.Size(31, 15)
        Me.Avg13.TabIndex = 37
        Me.Avg13.Text = "0.00"
        '
        'Amp13
        '
        Me.Amp13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp13.AutoSize = True
        Me.Amp13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp13.Location = New System.Drawing.Point(240, 228)
        Me.Amp13.Name = "Amp13"
        Me.Amp13.Size = New System.Drawing.Size(31, 15)
        Me.Amp13.TabIndex = 38
        Me.Amp13.Text = "0.00"
        '
        'Rip13
        '
        Me.Rip13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip13.AutoSize = True
        Me.Rip13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip13.Location = New System.Drawing.Point(343, 228)
        Me.Rip13.Name = "Rip13"
        Me.Rip13.Size = New System.Drawing.Size(31, 15)
        Me.Rip13.TabIndex = 28
        Me.Rip13.Text = "0.00"
        '
        'Avg14
        '
        Me.Avg14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg14.AutoSize = True
        Me.Avg14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg14.Location = New System.Drawing.Point(138, 255)
        Me.Avg14.Name = "Avg14"
        Me.Avg14.Size = New System.Drawing.Size(31, 15)
        Me.Avg14.TabIndex = 25
        Me.Avg14.Text = "0.00"
        '
        'Amp14
        '
        Me.Amp14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp14.AutoSize = True
        Me.Amp14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp14.Location = New System.Drawing.Point(240, 255)
        Me.Amp14.Name = "Amp14"
        Me.Amp14.Size = New System.Drawing.Size(31, 15)
        Me.Amp14.TabIndex = 26
        Me.Amp14.Text = "0.00"
        '
        'Rip14
        '
        Me.Rip14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip14.AutoSize = True
        Me.Rip14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip14.Location = New System.Drawing.Point(343, 255)
        Me.Rip14.Name = "Rip14"
        Me.Rip14.Size = New System.Drawing.Size(31, 15)
        Me.Rip14.TabIndex = 27
        Me.Rip14.Text = "0.00"
        '
        'Avg15
        '
        Me.Avg15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg15.AutoSize = True
        Me.Avg15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg15.Location = New System.Drawing.Point(138, 282)
        Me.Avg15.Name = "Avg15"
        Me.Avg15.Size = New System.Drawing.Size(31, 15)
        Me.Avg15.TabIndex = 29
        Me.Avg15.Text = "0.00"
        '
        'Amp15
        '
        Me.Amp15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp15.AutoSize = True
        Me.Amp15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp15.Location = New System.Drawing.Point(240, 282)
        Me.Amp15.Name = "Amp15"
        Me.Amp15.Size = New System.Drawing.Size(31, 15)
        Me.Amp15.TabIndex = 30
        Me.Amp15.Text = "0.00"
        '
        'Rip15
        '
        Me.Rip15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip15.AutoSize = True
        Me.Rip15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip15.Location = New System.Drawing.Point(343, 282)
        Me.Rip15.Name = "Rip15"
        Me.Rip15.Size = New System.Drawing.Size(31, 15)
        Me.Rip15.TabIndex = 31
        Me.Rip15.Text = "0.00"
        '
        'Avg16
        '
        Me.Avg16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg16.AutoSize = True
        Me.Avg16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg16.Location = New System.Drawing.Point(138, 309)
        Me.Avg16.Name = "Avg16"
        Me.Avg16.Size = New System.Drawing.Size(31, 15)
        Me.Avg16.TabIndex = 54
        Me.Avg16.Text = "0.00"
        '
        'Amp16
        '
        Me.Amp16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp16.AutoSize = True
        Me.Amp16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp16.Location = New System.Drawing.Point(240, 309)
        Me.Amp16.Name = "Amp16"
        Me.Amp16.Size = New System.Drawing.Size(31, 15)
        Me.Amp16.TabIndex = 50
        Me.Amp16.Text = "0.00"
        '
        'Rip16
        '
        Me.Rip16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip16.AutoSize = True
        Me.Rip16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip16.Location = New System.Drawing.Point(343, 309)
        Me.Rip16.Name = "Rip16"
        Me.Rip16.Size = New System.Drawing.Size(31, 15)
        Me.Rip16.TabIndex = 47
        Me.Rip16.Text = "0.00"
        '
        'Avg17
        '
        Me.Avg17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg17.AutoSize = True
        Me.Avg17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg17.Location = New System.Drawing.Point(138, 336)
        Me.Avg17.Name = "Avg17"
        Me.Avg17.Size = New System.Drawing.Size(31, 15)
        Me.Avg17.TabIndex = 48
        Me.Avg17.Text = "0.00"
        '
        'Amp17
        '
        Me.Amp17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp17.AutoSize = True
        Me.Amp17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp17.Location = New System.Drawing.Point(240, 336)
        Me.Amp17.Name = "Amp17"
        Me.Amp17.Size = New System.Drawing.Size(31, 15)
        Me.Amp17.TabIndex = 49
        Me.Amp17.Text = "0.00"
        '
        'Rip17
        '
        Me.Rip17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip17.AutoSize = True
        Me.Rip17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip17.Location = New System.Drawing.Point(343, 336)
        Me.Rip17.Name = "Rip17"
        Me.Rip17.Size = New System.Drawing.Size(31, 15)
        Me.Rip17.TabIndex = 51
        Me.Rip17.Text = "0.00"
        '
        'Avg18
        '
        Me.Avg18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg18.AutoSize = True
        Me.Avg18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg18.Location = New System.Drawing.Point(138, 363)
        Me.Avg18.Name = "Avg18"
        Me.Avg18.Size = New System.Drawing.Size(31, 15)
        Me.Avg18.TabIndex = 52
        Me.Avg18.Text = "0.00"
        '
        'Amp18
        '
        Me.Amp18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp18.AutoSize = True
        Me.Amp18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp18.Location = New System.Drawing.Point(240, 363)
        Me.Amp18.Name = "Amp18"
        Me.Amp18.Size = New System.Drawing.Size(31, 15)
        Me.Amp18.TabIndex = 53
        Me.Amp18.Text = "0.00"
        '
        'Rip18
        '
        Me.Rip18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip18.AutoSize = True
        Me.Rip18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip18.Location = New System.Drawing.Point(343, 363)
        Me.Rip18.Name = "Rip18"
        Me.Rip18.Size = New System.Drawing.Size(31, 15)
        Me.Rip18.TabIndex = 43
        Me.Rip18.Text = "0.00"
        '
        'Avg19
        '
        Me.Avg19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg19.AutoSize = True
        Me.Avg19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg19.Location = New System.Drawing.Point(138, 390)
        Me.Avg19.Name = "Avg19"
        Me.Avg19.Size = New System.Drawing.Size(31, 15)
        Me.Avg19.TabIndex = 40
        Me.Avg19.Text = "0.00"
        '
        'Amp19
        '
        Me.Amp19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp19.AutoSize = True
        Me.Amp19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp19.Location = New System.Drawing.Point(240, 390)
        Me.Amp19.Name = "Amp19"
        Me.Amp19.Size = New System.Drawing.Size(31, 15)
        Me.Amp19.TabIndex = 41
        Me.Amp19.Text = "0.00"
        '
        'Rip19
        '
        Me.Rip19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip19.AutoSize = True
        Me.Rip19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip19.Location = New System.Drawing.Point(343, 390)
        Me.Rip19.Name = "Rip19"
        Me.Rip19.Size = New System.Drawing.Size(31, 15)
        Me.Rip19.TabIndex = 42
        Me.Rip19.Text = "0.00"
        '
        'Avg20
        '
        Me.Avg20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg20.AutoSize = True
        Me.Avg20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg20.Location = New System.Drawing.Point(138, 417)
        Me.Avg20.Name = "Avg20"
        Me.Avg20.Size = New System.Drawing.Size(31, 15)
        Me.Avg20.TabIndex = 44
        Me.Avg20.Text = "0.00"
        '
        'Amp20
        '
        Me.Amp20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp20.AutoSize = True
        Me.Amp20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp20.Location = New System.Drawing.Point(240, 417)
        Me.Amp20.Name = "Amp20"
        Me.Amp20.Size = New System.Drawing.Size(31, 15)
        Me.Amp20.TabIndex = 45
        Me.Amp20.Text = "0.00"
        '
        'Rip20
        '
        Me.Rip20.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip20.AutoSize = True
        Me.Rip20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip20.Location = New System.Drawing.Point(343, 417)
        Me.Rip20.Name = "Rip20"
        Me.Rip20.Size = New System.Drawing.Size(31, 15)
        Me.Rip20.TabIndex = 46
        Me.Rip20.Text = "0.00"
        '
        'Avg21
        '
        Me.Avg21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg21.AutoSize = True
        Me.Avg21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg21.Location = New System.Drawing.Point(138, 444)
        Me.Avg21.Name = "Avg21"
        Me.Avg21.Size = New System.Drawing.Size(31, 15)
        Me.Avg21.TabIndex = 62
        Me.Avg21.Text = "0.00"
        '
        'Amp21
        '
        Me.Amp21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp21.AutoSize = True
        Me.Amp21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp21.Location = New System.Drawing.Point(240, 444)
        Me.Amp21.Name = "Amp21"
        Me.Amp21.Size = New System.Drawing.Size(31, 15)
        Me.Amp21.TabIndex = 63
        Me.Amp21.Text = "0.00"
        '
        'Rip22
        '
        Me.Rip22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip22.AutoSize = True
        Me.Rip22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip22.Location = New System.Drawing.Point(343, 471)
        Me.Rip22.Name = "Rip22"
        Me.Rip22.Size = New System.Drawing.Size(31, 15)
        Me.Rip22.TabIndex = 58
        Me.Rip22.Text = "0.00"
        '
        'Avg22
        '
        Me.Avg22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg22.AutoSize = True
        Me.Avg22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg22.Location = New System.Drawing.Point(138, 471)
        Me.Avg22.Name = "Avg22"
        Me.Avg22.Size = New System.Drawing.Size(31, 15)
        Me.Avg22.TabIndex = 55
        Me.Avg22.Text = "0.00"
        '
        'Amp22
        '
        Me.Amp22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp22.AutoSize = True
        Me.Amp22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp22.Location = New System.Drawing.Point(240, 471)
        Me.Amp22.Name = "Amp22"
        Me.Amp22.Size = New System.Drawing.Size(31, 15)
        Me.Amp22.TabIndex = 56
        Me.Amp22.Text = "0.00"
        '
        'Rip21
        '
        Me.Rip21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip21.AutoSize = True
        Me.Rip21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip21.Location = New System.Drawing.Point(343, 444)
        Me.Rip21.Name = "Rip21"
        Me.Rip21.Size = New System.Drawing.Size(31, 15)
        Me.Rip21.TabIndex = 57
        Me.Rip21.Text = "0.00"
        '
        'Avg23
        '
        Me.Avg23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avg23.AutoSize = True
        Me.Avg23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avg23.Location = New System.Drawing.Point(138, 498)
        Me.Avg23.Name = "Avg23"
        Me.Avg23.Size = New System.Drawing.Size(31, 15)
        Me.Avg23.TabIndex = 59
        Me.Avg23.Text = "0.00"
        '
        'Amp23
        '
        Me.Amp23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Amp23.AutoSize = True
        Me.Amp23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amp23.Location = New System.Drawing.Point(240, 498)
        Me.Amp23.Name = "Amp23"
        Me.Amp23.Size = New System.Drawing.Size(31, 15)
        Me.Amp23.TabIndex = 60
        Me.Amp23.Text = "0.00"
        '
        'Rip23
        '
        Me.Rip23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Rip23.AutoSize = True
        Me.Rip23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rip23.Location = New System.Drawing.Point(343, 498)
        Me.Rip23.Name = "Rip23"
        Me.Rip23.Size = New System.Drawing.Size(31, 15)
        Me.Rip23.TabIndex = 61
        Me.Rip23.Text = "0.00"
        '
        'VFDTimer
        '
        '
        'VFD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 554)
        Me.Controls.Add(Me.VFDTable)
        Me.Name = "VFD"
        Me.ShowIcon = False
        Me.Text = "VFD"
        Me.VFDTable.ResumeLayout(False)
        Me.VFDTable.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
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
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VFDTable As MyNameSpace.DBLayoutPanel
    Friend WithEvents Panel20 As Panel
    Friend WithEvents lbL11 As Label
    Friend WithEvents Rip6 As Label
    Friend WithEvents Avg6 As Label
    Friend WithEvents Avg7 As Label
    Friend WithEvents Panel26 As Panel
    Friend WithEvents lbL7 As Label
    Friend WithEvents Panel27 As Panel
    Friend WithEvents lbL6 As Label
    Friend WithEvents Panel25 As Panel
    Friend WithEvents lbL8 As Label
    Friend WithEvents Panel24 As Panel
    Friend WithEvents lbL9 As Label
    Friend WithEvents Panel23 As Panel
    Friend WithEvents lbL10 As Label
    Friend WithEvents Avg8 As Label
    Friend WithEvents Avg9 As Label
    Friend WithEvents Avg10 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents lbL15 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lbL13 As Label
    Friend WithEvents Panel8 As Panel
    Friend WithEvents lbL14 As Label
    Friend WithEvents Amp6 As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents lbL12 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lbL17 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents lbL19 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lbL18 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lbL16 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents lbL23 As Label
    Friend WithEvents Panel11 As Panel
    Friend WithEvents lbL22 As Label
    Friend WithEvents Panel10 As Panel
    Friend WithEvents lbL21 As Label
    Friend WithEvents Panel12 As Panel
    Friend WithEvents lbL20 As Label
    Friend WithEvents Avg21 As Label
    Friend WithEvents Rip22 As Label
    Friend WithEvents Rip21 As Label
    Friend WithEvents Amp21 As Label
    Friend WithEvents Avg22 As Label
    Friend WithEvents Amp22 As Label
    Friend WithEvents Avg23 As Label
    Friend WithEvents Amp23 As Label
    Friend WithEvents Rip23 As Label
    Friend WithEvents Avg16 As Label
    Friend WithEvents Amp16 As Label
    Friend WithEvents Rip16 As Label
    Friend WithEvents Avg17 As Label
    Friend WithEvents Amp17 As Label
    Friend WithEvents Rip17 As Label
    Friend WithEvents Avg18 As Label
    Friend WithEvents Amp18 As Label
    Friend WithEvents Rip18 As Label
    Friend WithEvents Avg19 As Label
    Friend WithEvents Amp19 As Label
    Friend WithEvents Rip19 As Label
    Friend WithEvents Avg20 As Label
    Friend WithEvents Amp20 As Label
    Friend WithEvents Rip20 As Label
    Friend WithEvents Avg11 As Label
    Friend WithEvents Amp11 As Label
    Friend WithEvents Rip11 As Label
    Friend WithEvents Avg12 As Label
    Friend WithEvents Amp12 As Label
    Friend WithEvents Rip12 As Label
    Friend WithEvents Avg13 As Label
    Friend WithEvents Amp13 As Label
    Friend WithEvents Rip13 As Label
    Friend WithEvents Avg14 As Label
    Friend WithEvents Amp14 As Label
    Friend WithEvents Rip14 As Label
    Friend WithEvents Avg15 As Label
    Friend WithEvents Amp15 As Label
    Friend WithEvents Rip15 As Label
    Friend WithEvents Rip10 As Label
    Friend WithEvents Amp7 As Label
    Friend WithEvents Rip7 As Label
    Friend WithEvents Amp8 As Label
    Friend WithEvents Rip8 As Label
    Friend WithEvents Amp9 As Label
    Friend WithEvents Rip9 As Label
    Friend WithEvents Amp10 As Label
    Friend WithEvents VFDTimer As Timer
End Class
