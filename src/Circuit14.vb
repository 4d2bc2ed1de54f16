<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Circuit14
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tbZoom = New System.Windows.Forms.TrackBar()
        Me.lbZoom = New System.Windows.Forms.Label()
    End Sub

    Friend WithEvents zoomPanel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnDetails As System.Windows.Forms.CheckBox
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
    Friend WithEvents tbVA As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbVA As System.Windows.Forms.Label
    Friend WithEvents tbW As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbW As System.Windows.Forms.Label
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
