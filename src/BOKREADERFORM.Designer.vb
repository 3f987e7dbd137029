Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BOKREADERFORM
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents TheFrame As System.Windows.Forms.GroupBox
    Friend WithEvents BOKREADERTEXT As System.Windows.Forms.TextBox
    Friend WithEvents MYBUTTON As System.Windows.Forms.Button
    Friend WithEvents MYOTHERTIP As System.Windows.Forms.ToolTip

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BOKREADERFORM))
        Me.TheFrame = New System.Windows.Forms.GroupBox
        Me.MYBUTTON = New System.Windows.Forms.Button
        Me.BOKREADERTEXT = New System.Windows.Forms.TextBox
        Me.MYOTHERTIP = New System.Windows.Forms.ToolTip(Me.components)
        Me.TheFrame.SuspendLayout()
        Me.SuspendLayout()
        '
        'TheFrame
        '
        Me.TheFrame.Controls.Add(Me.MYBUTTON)
        Me.TheFrame.Controls.Add(Me.BOKREADERTEXT)
        Me.TheFrame.Location = New System.Drawing.Point(8, 8)
        Me.TheFrame.Name = "TheFrame"
        Me.TheFrame.Size = New System.Drawing.Size(632, 424)
        Me.TheFrame.TabIndex = 0
        Me.TheFrame.TabStop = False
        '
        'MYBUTTON
        '
        Me.MYBUTTON.Location = New System.Drawing.Point(544, 392)
        Me.MYBUTTON.Name = "MYBUTTON"
        Me.MYBUTTON.Size = New System.Drawing.Size(80, 24)
        Me.MYBUTTON.TabIndex = 0
        Me.MYBUTTON.Text = "Oky"
        Me.MYOTHERTIP.SetToolTip(Me.MYBUTTON, "Bestätigen")
        '
        'BOKREADERTEXT
        '
        Me.BOKREADERTEXT.BackColor = System.Drawing.Color.Green
        Me.BOKREADERTEXT.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BOKREADERTEXT.ForeColor = System.Drawing.Color.Lime
        Me.BOKREADERTEXT.Location = New System.Drawing.Point(16, 16)
        Me.BOKREADERTEXT.MaxLength = 65536
        Me.BOKREADERTEXT.Multiline = True
        Me.BOKREADERTEXT.Name = "BOKREADERTEXT"
        Me.BOKREADERTEXT.ReadOnly = True
        Me.BOKREADERTEXT.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.BOKREADERTEXT.Size = New System.Drawing.Size(608, 368)
        Me.BOKREADERTEXT.TabIndex = 1
        Me.BOKREADERTEXT.Text = ""
        Me.MYOTHERTIP.SetToolTip(Me.BOKREADERTEXT, "Hier können Sie den Text lesen, und das Benötigte raus kopieren ...")
        Me.BOKREADERTEXT.WordWrap = False
        '
        'BOKREADERFORM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(650, 439)
        Me.Controls.Add(Me.TheFrame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "BOKREADERFORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simpler Reader:"
        Me.TheFrame.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
