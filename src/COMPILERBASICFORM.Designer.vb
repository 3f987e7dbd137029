Partial Class COMPILERBASICFORM
    Inherits System.Windows.Forms.Form

    Friend WithEvents MYTAP As System.Windows.Forms.TabControl
    Friend WithEvents ViewportTap As System.Windows.Forms.TabPage
    Friend WithEvents KartenTap As System.Windows.Forms.TabPage
    Friend WithEvents IconTap As System.Windows.Forms.TabPage
    Friend WithEvents SpriteTap As System.Windows.Forms.TabPage
    Friend WithEvents FontTap As System.Windows.Forms.TabPage
    Friend WithEvents SkriptTap As System.Windows.Forms.TabPage
    Friend WithEvents ControlTap As System.Windows.Forms.TabPage
    Friend WithEvents TheFrame As System.Windows.Forms.GroupBox
    Friend WithEvents MYTIP As System.Windows.Forms.ToolTip
    Friend WithEvents TheFrameA As System.Windows.Forms.GroupBox
    Friend WithEvents MYQUELLCODETEXT As System.Windows.Forms.TextBox
    Friend WithEvents MYCLEARBUTTON As System.Windows.Forms.Button
    Friend WithEvents MYCOMPILEBUTTON As System.Windows.Forms.Button
    Friend WithEvents MYRUNBUTTON As System.Windows.Forms.Button
    Friend WithEvents MYLOADBUTTON As System.Windows.Forms.Button
    Friend WithEvents MYINFOBUTTON As System.Windows.Forms.Button
    Friend WithEvents TheFrameB As System.Windows.Forms.GroupBox
    Friend WithEvents SKRIPTEINGABETEXT As System.Windows.Forms.TextBox
    Friend WithEvents SKRIPTLINETEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MAPSAVEBUTTON As System.Windows.Forms.Button
    Friend WithEvents AMALDUALPLAYFIELDCHECK As System.Windows.Forms.CheckBox
    Friend WithEvents AMALSHOWPIC As System.Windows.Forms.PictureBox
    Friend WithEvents AMALWAHLTEXT As System.Windows.Forms.TextBox
    Friend WithEvents AMALWAHLSCROLL As System.Windows.Forms.HScrollBar
    Friend WithEvents MAPLOADBUTTON As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents BAUTEILMAPTEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents MAPCHECKER As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents MAPEDITSHOWPIC As System.Windows.Forms.PictureBox
    Friend WithEvents MAPBAUTEILSCROLL As System.Windows.Forms.HScrollBar
    Friend WithEvents ICONLOADEDITMAPBUTTON As System.Windows.Forms.Button
    Friend WithEvents XSCROLLPIC As System.Windows.Forms.HScrollBar
    Friend WithEvents YSCROLLPIC As System.Windows.Forms.VScrollBar
    Friend WithEvents MAPEDITPIC As System.Windows.Forms.PictureBox
    Friend WithEvents AMALEDITPIC As System.Windows.Forms.PictureBox
    Friend WithEvents KartenFrame As System.Windows.Forms.GroupBox
    Friend WithEvents FontFrame As System.Windows.Forms.GroupBox
    Friend WithEvents ICONPUTBUTTON As System.Windows.Forms.Button
    Friend WithEvents ICONGETBUTTON As System.Windows.Forms.Button
    Friend WithEvents ICONCOLWAHLPIC As System.Windows.Forms.PictureBox
    Friend WithEvents SPRITEEDITPIC As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ICONKILLBUTTON As System.Windows.Forms.Button
    Friend WithEvents ICONCLEARBUTTON As System.Windows.Forms.Button
    Friend WithEvents ICONSAVEBUTTON As System.Windows.Forms.Button
    Friend WithEvents ICONLOADBUTTON As System.Windows.Forms.Button
    Friend WithEvents ICONSCROLLER As System.Windows.Forms.HScrollBar
    Friend WithEvents AMALCLEARBUTTON As System.Windows.Forms.Button
    Friend WithEvents ICONSCROLLTEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ICONCOLORPIC As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ICONSHOWPIC As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents VORSCHAUICONPIC As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents COMPILELINETEXT As System.Windows.Forms.TextBox
    Friend WithEvents SPRITEEDITSHOWPIC As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MYTIMERSKRIPTINFO As System.Windows.Forms.Timer
    Friend WithEvents AMALSAVEBUTTON As System.Windows.Forms.Button
    Friend WithEvents SKRIPTVORLAGEBUTTON As System.Windows.Forms.Button
    Friend WithEvents SKRIPTCLERBUTTON As System.Windows.Forms.Button
    Friend WithEvents SKRIPTSAVERBUTTON As System.Windows.Forms.Button
    Friend WithEvents SKRIPTLOADERBUTTON As System.Windows.Forms.Button
    Friend WithEvents MYCHECKERSKRIPT As System.Windows.Forms.CheckBox
    Friend WithEvents MYFILELIST As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents FLOODFONTBUTTON As System.Windows.Forms.Button
    Friend WithEvents CLEARFONTBUTTON As System.Windows.Forms.Button
    Friend WithEvents MYSAVEDIALOG As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents MYOPENDIALOG As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MYTIMER As System.Windows.Forms.Timer
    Friend WithEvents AMALLOADBUTTON As System.Windows.Forms.Button
    Friend WithEvents FONTPASTEBUTTON As System.Windows.Forms.Button
    Friend WithEvents FONTCOPYBUTTON As System.Windows.Forms.Button
    Friend WithEvents SAVEFONTBUTTON As System.Windows.Forms.Button
    Friend WithEvents FONTLOADBUTTON As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents FONTCOLORWAHL As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents FONTCOLORPIC As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FONTSCROLLER As System.Windows.Forms.HScrollBar
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents FONTNUBERTEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents EDITFONTPIC As System.Windows.Forms.PictureBox
    Friend WithEvents VIEWFONTPIC As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents IMPORTAMALICONBUTTON As System.Windows.Forms.Button
    Friend WithEvents SPRITEDITNUMTEXT As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents SPRITEDITCOLORPIC As System.Windows.Forms.PictureBox
    Friend WithEvents SPRITECOLORWAHLPIC As System.Windows.Forms.PictureBox
    Friend WithEvents SPRITESCROLLER As System.Windows.Forms.HScrollBar
    Friend WithEvents LOADSPRITEBUTTON As System.Windows.Forms.Button
    Friend WithEvents SPRITESAVEBUTTON As System.Windows.Forms.Button
    Friend WithEvents SPRITEFILLBUTTON As System.Windows.Forms.Button
    Friend WithEvents SPRITECLEARBUTTON As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents MAPCLEARBUTTON As System.Windows.Forms.Button
    Friend WithEvents SPRITEGETBUTTON As System.Windows.Forms.Button
    Friend WithEvents IMPORTAMALMAPBUTTON As System.Windows.Forms.Button
    Friend WithEvents SPRITEPUTBUTTON As System.Windows.Forms.Button
    Friend WithEvents AMALSCROLLX As System.Windows.Forms.HScrollBar
    Friend WithEvents AMALSCROLLY As System.Windows.Forms.VScrollBar
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents AMALIMPORTSPRITEBUTTON As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label

    Private components As System.ComponentModel.IContainer

    <System.STAThread()> _
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New COMPILERBASICFORM())
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
