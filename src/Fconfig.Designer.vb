<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fconfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Pbuttons = New System.Windows.Forms.Panel
        Me.Bok = New System.Windows.Forms.Button
        Me.Bcancel = New System.Windows.Forms.Button
        Me.Pempty_space = New System.Windows.Forms.Panel
        Me.TCconfig = New System.Windows.Forms.TabControl
        Me.TPview = New System.Windows.Forms.TabPage
        Me.CBdisplay_font_size = New System.Windows.Forms.ComboBox
        Me.Ldisplay_font_size = New System.Windows.Forms.Label
        Me.CBdata_font_size = New System.Windows.Forms.ComboBox
        Me.CBmaximize = New System.Windows.Forms.CheckBox
        Me.Ldata_font_size = New System.Windows.Forms.Label
        Me.TPcom = New System.Windows.Forms.TabPage
        Me.Lrs_speed = New System.Windows.Forms.Label
        Me.CBrs_speed = New System.Windows.Forms.ComboBox
        Me.Lrs_port = New System.Windows.Forms.Label
        Me.CBrs_port = New System.Windows.Forms.ComboBox
        Me.TPpc = New System.Windows.Forms.TabPage
        Me.Lpc_dir_name_example = New System.Windows.Forms.Label
        Me.Lpc_dir_name = New System.Windows.Forms.Label
        Me.TBpc_dir_name = New System.Windows.Forms.TextBox
        Me.Bpc_test = New System.Windows.Forms.Button
        Me.TPinfo = New System.Windows.Forms.TabPage
        Me.Lsoft_name2 = New System.Windows.Forms.Label
        Me.Lsoft_name = New System.Windows.Forms.Label
        Me.Lauthor = New System.Windows.Forms.Label
        Me.Lversion = New System.Windows.Forms.Label
        Me.Pbuttons.SuspendLayout()
        Me.TCconfig.SuspendLayout()
        Me.TPview.SuspendLayout()
        Me.TPcom.SuspendLayout()
        Me.TPpc.SuspendLayout()
        Me.TPinfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Pbuttons
        '
        Me.Pbuttons.Controls.Add(Me.Bok)
        Me.Pbuttons.Controls.Add(Me.Bcancel)
        Me.Pbuttons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Pbuttons.Location = New System.Drawing.Point(0, 235)
        Me.Pbuttons.Name = "Pbuttons"
        Me.Pbuttons.Size = New System.Drawing.Size(240, 33)
        '
        'Bok
        '
        Me.Bok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Bok.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Bok.Location = New System.Drawing.Point(0, 0)
        Me.Bok.Name = "Bok"
        Me.Bok.Size = New System.Drawing.Size(163, 33)
        Me.Bok.TabIndex = 6
        Me.Bok.Text = "OK"
        '
        'Bcancel
        '
        Me.Bcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Bcancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.Bcancel.Location = New System.Drawing.Point(163, 0)
        Me.Bcancel.Name = "Bcancel"
        Me.Bcancel.Size = New System.Drawing.Size(77, 33)
        Me.Bcancel.TabIndex = 3
        Me.Bcancel.Text = "Anuluj"
        '
        'Pempty_space
        '
        Me.Pempty_space.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Pempty_space.Location = New System.Drawing.Point(0, 213)
        Me.Pempty_space.Name = "Pempty_space"
        Me.Pempty_space.Size = New System.Drawing.Size(240, 22)
        '
        'TCconfig
        '
        Me.TCconfig.Controls.Add(Me.TPview)
        Me.TCconfig.Controls.Add(Me.TPcom)
        Me.TCconfig.Controls.Add(Me.TPpc)
        Me.TCconfig.Controls.Add(Me.TPinfo)
        Me.TCconfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TCconfig.Location = New System.Drawing.Point(0, 0)
        Me.TCconfig.Name = "TCconfig"
        Me.TCconfig.SelectedIndex = 0
        Me.TCconfig.Size = New System.Drawing.Size(240, 213)
        Me.TCconfig.TabIndex = 4
        '
        'TPview
        '
        Me.TPview.Controls.Add(Me.CBdisplay_font_size)
        Me.TPview.Controls.Add(Me.Ldisplay_font_size)
        Me.TPview.Controls.Add(Me.CBdata_font_size)
        Me.TPview.Controls.Add(Me.CBmaximize)
        Me.TPview.Controls.Add(Me.Ldata_font_size)
        Me.TPview.Location = New System.Drawing.Point(0, 0)
        Me.TPview.Name = "TPview"
        Me.TPview.Size = New System.Drawing.Size(240, 190)
        Me.TPview.Text = "Wygląd"
        '
        'CBdisplay_font_size
        '
        Me.CBdisplay_font_size.Items.Add("42")
        Me.CBdisplay_font_size.Items.Add("50")
        Me.CBdisplay_font_size.Items.Add("60")
        Me.CBdisplay_font_size.Items.Add("72")
        Me.CBdisplay_font_size.Location = New System.Drawing.Point(189, 97)
        Me.CBdisplay_font_size.Name = "CBdisplay_font_size"
        Me.CBdisplay_font_size.Size = New System.Drawing.Size(43, 22)
        Me.CBdisplay_font_size.TabIndex = 7
        '
        'Ldisplay_font_size
        '
        Me.Ldisplay_font_size.Location = New System.Drawing.Point(7, 99)
        Me.Ldisplay_font_size.Name = "Ldisplay_font_size"
        Me.Ldisplay_font_size.Size = New System.Drawing.Size(184, 20)
        Me.Ldisplay_font_size.Text = "Rozmiar czcionki wyświetlacza:"
        '
        'CBdata_font_size
        '
        Me.CBdata_font_size.Items.Add("8")
        Me.CBdata_font_size.Items.Add("9")
        Me.CBdata_font_size.Items.Add("10")
        Me.CBdata_font_size.Items.Add("11")
        Me.CBdata_font_size.Items.Add("12")
        Me.CBdata_font_size.Location = New System.Drawing.Point(189, 62)
        Me.CBdata_font_size.Name = "CBdata_font_size"
        Me.CBdata_font_size.Size = New System.Drawing.Size(43, 22)
        Me.CBdata_font_size.TabIndex = 3
        '
        'CBmaximize
        '
        Me.CBmaximize.Location = New System.Drawing.Point(7, 23)
        Me.CBmaximize.Name = "CBmaximize"
        Me.CBmaximize.Size = New System.Drawing.Size(230, 20)
        Me.CBmaximize.TabIndex = 2
        Me.CBmaximize.Text = "Maksymalizuj ekran główny"
        '
        'Ldata_font_size
        '
        Me.Ldata_font_size.Location = New System.Drawing.Point(7, 64)
        Me.Ldata_font_size.Name = "Ldata_font_size"
        Me.Ldata_font_size.Size = New System.Drawing.Size(184, 20)
        Me.Ldata_font_size.Text = "Rozmiar czcionki tab. pomiarów:"
        '
        'TPcom
        '
        Me.TPcom.Controls.Add(Me.Lrs_speed)
        Me.TPcom.Controls.Add(Me.CBrs_speed)
        Me.TPcom.Controls.Add(Me.Lrs_port)
        Me.TPcom.Controls.Add(Me.CBrs_port)
        Me.TPcom.Location = New System.Drawing.Point(0, 0)
        Me.TPcom.Name = "TPcom"
        Me.TPcom.Size = New System.Drawing.Size(240, 190)
        Me.TPcom.Text = "Waga"
        '
        'Lrs_speed
        '
        Me.Lrs_speed.Location = New System.Drawing.Point(8, 60)
        Me.Lrs_speed.Name = "Lrs_speed"
        Me.Lrs_speed.Size = New System.Drawing.Size(79, 20)
        Me.Lrs_speed.Text = "Prędkość:"
        '
        'CBrs_speed
        '
        Me.CBrs_speed.Items.Add("110")
        Me.CBrs_speed.Items.Add("300")
        Me.CBrs_speed.Items.Add("600")
        Me.CBrs_speed.Items.Add("1200")
        Me.CBrs_speed.Items.Add("2400")
        Me.CBrs_speed.Items.Add("9600")
        Me.CBrs_speed.Items.Add("14400")
        Me.CBrs_speed.Location = New System.Drawing.Point(98, 58)
        Me.CBrs_speed.Name = "CBrs_speed"
        Me.CBrs_speed.Size = New System.Drawing.Size(100, 22)
        Me.CBrs_speed.TabIndex = 7
        '
        'Lrs_port
        '
        Me.Lrs_port.Location = New System.Drawing.Point(8, 23)
        Me.Lrs_port.Name = "Lrs_port"
        Me.Lrs_port.Size = New System.Drawing.Size(84, 20)
        Me.Lrs_port.Text = "Port (COM):"
        '
        'CBrs_port
        '
        Me.CBrs_port.Items.Add("COM1")
        Me.CBrs_port.Items.Add("COM2")
        Me.CBrs_port.Items.Add("COM3")
        Me.CBrs_port.Items.Add("COM4")
        Me.CBrs_port.Items.Add("COM5")
        Me.CBrs_port.Items.Add("COM6")
        Me.CBrs_port.Items.Add("COM7")
        Me.CBrs_port.Items.Add("COM8")
        Me.CBrs_port.Items.Add("COM9")
        Me.CBrs_port.Items.Add("COM10")
        Me.CBrs_port.Items.Add("COM11")
        Me.CBrs_port.Items.Add("COM12")
        Me.CBrs_port.Items.Add("COM13")
        Me.CBrs_port.Items.Add("COM14")
        Me.CBrs_port.Items.Add("COM15")
        Me.CBrs_port.Items.Add("COM16")
        Me.CBrs_port.Location = New System.Drawing.Point(98, 21)
        Me.CBrs_port.Name = "CBrs_port"
        Me.CBrs_port.Size = New System.Drawing.Size(100, 22)
        Me.CBrs_port.TabIndex = 6
        '
        'TPpc
        '
        Me.TPpc.Controls.Add(Me.Lpc_dir_name_example)
        Me.TPpc.Controls.Add(Me.Lpc_dir_name)
        Me.TPpc.Controls.Add(Me.TBpc_dir_name)
        Me.TPpc.Controls.Add(Me.Bpc_test)
        Me.TPpc.Location = New System.Drawing.Point(0, 0)
        Me.TPpc.Name = "TPpc"
        Me.TPpc.Size = New System.Drawing.Size(240, 190)
        Me.TPpc.Text = "PC"
        '
        'Lpc_dir_name_example
        '
        Me.Lpc_dir_name_example.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Lpc_dir_name_example.Location = New System.Drawing.Point(8, 93)
        Me.Lpc_dir_name_example.Name = "Lpc_dir_name_example"
        Me.Lpc_dir_name_example.Size = New System.Drawing.Size(225, 21)
        Me.Lpc_dir_name_example.Text = "przykład: \\moj_pc\prog_wag"
        '
        'Lpc_dir_name
        '
        Me.Lpc_dir_name.Location = New System.Drawing.Point(7, 42)
        Me.Lpc_dir_name.Name = "Lpc_dir_name"
        Me.Lpc_dir_name.Size = New System.Drawing.Size(226, 20)
        Me.Lpc_dir_name.Text = "Nazwa komputera i katalogu zdalnego:"
        '
        'TBpc_dir_name
        '
        Me.TBpc_dir_name.Location = New System.Drawing.Point(7, 65)
        Me.TBpc_dir_name.Name = "TBpc_dir_name"
        Me.TBpc_dir_name.Size = New System.Drawing.Size(226, 21)
        Me.TBpc_dir_name.TabIndex = 10
        Me.TBpc_dir_name.Text = "\\komputer\zasób"
        '
        'Bpc_test
        '
        Me.Bpc_test.Location = New System.Drawing.Point(41, 130)
        Me.Bpc_test.Name = "Bpc_test"
        Me.Bpc_test.Size = New System.Drawing.Size(156, 26)
        Me.Bpc_test.TabIndex = 9
        Me.Bpc_test.Text = "Testuj połączenie"
        '
        'TPinfo
        '
        Me.TPinfo.Controls.Add(Me.Lsoft_name2)
        Me.TPinfo.Controls.Add(Me.Lsoft_name)
        Me.TPinfo.Controls.Add(Me.Lauthor)
        Me.TPinfo.Controls.Add(Me.Lversion)
        Me.TPinfo.Location = New System.Drawing.Point(0, 0)
        Me.TPinfo.Name = "TPinfo"
        Me.TPinfo.Size = New System.Drawing.Size(240, 190)
        Me.TPinfo.Text = "Info"
        '
        'Lsoft_name2
        '
        Me.Lsoft_name2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Lsoft_name2.Location = New System.Drawing.Point(7, 47)
        Me.Lsoft_name2.Name = "Lsoft_name2"
        Me.Lsoft_name2.Size = New System.Drawing.Size(225, 18)
        Me.Lsoft_name2.Text = "dla urządzeń mobilnych"
        Me.Lsoft_name2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Lsoft_name
        '
        Me.Lsoft_name.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Lsoft_name.Location = New System.Drawing.Point(3, 29)
        Me.Lsoft_name.Name = "Lsoft_name"
        Me.Lsoft_name.Size = New System.Drawing.Size(225, 18)
        Me.Lsoft_name.Text = "Archiwizacja pomiarów"
        Me.Lsoft_name.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Lauthor
        '
        Me.Lauthor.BackColor = System.Drawing.SystemColors.Highlight
        Me.Lauthor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Lauthor.ForeColor = System.Drawing.Color.White
        Me.Lauthor.Location = New System.Drawing.Point(7, 109)
        Me.Lauthor.Name = "Lauthor"
        Me.Lauthor.Size = New System.Drawing.Size(225, 17)
        Me.Lauthor.Text = "www.vendor-site.example"
        Me.Lauthor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Lversion
        '
        Me.Lversion.Location = New System.Drawing.Point(3, 65)
        Me.Lversion.Name = "Lversion"
        Me.Lversion.Size = New System.Drawing.Size(225, 20)
        Me.Lversion.Text = "Lversion"
        Me.Lversion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Fconfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.TCconfig)
        Me.Controls.Add(Me.Pempty_space)
        Me.Controls.Add(Me.Pbuttons)
        Me.Menu = Me.mainMenu1
        Me.Name = "Fconfig"
        Me.Text = "Ustawienia"
        Me.Pbuttons.ResumeLayout(False)
        Me.TCconfig.ResumeLayout(False)
        Me.TPview.ResumeLayout(False)
        Me.TPcom.ResumeLayout(False)
        Me.TPpc.ResumeLayout(False)
        Me.TPinfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Pbuttons As System.Windows.Forms.Panel
    Friend WithEvents Bok As System.Windows.Forms.Button
    Friend WithEvents Bcancel As System.Windows.Forms.Button
    Friend WithEvents Pempty_space As System.Windows.Forms.Panel
    Friend WithEvents TCconfig As System.Windows.Forms.TabControl
    Friend WithEvents TPview As System.Windows.Forms.TabPage
    Friend WithEvents CBdisplay_font_size As System.Windows.Forms.ComboBox
    Friend WithEvents Ldisplay_font_size As System.Windows.Forms.Label
    Friend WithEvents CBdata_font_size As System.Windows.Forms.ComboBox
    Friend WithEvents CBmaximize As System.Windows.Forms.CheckBox
    Friend WithEvents Ldata_font_size As System.Windows.Forms.Label
    Friend WithEvents TPcom As System.Windows.Forms.TabPage
    Friend WithEvents Lrs_speed As System.Windows.Forms.Label
    Friend WithEvents CBrs_speed As System.Windows.Forms.ComboBox
    Friend WithEvents Lrs_port As System.Windows.Forms.Label
    Friend WithEvents CBrs_port As System.Windows.Forms.ComboBox
    Friend WithEvents TPpc As System.Windows.Forms.TabPage
    Friend WithEvents Lpc_dir_name_example As System.Windows.Forms.Label
    Friend WithEvents Lpc_dir_name As System.Windows.Forms.Label
    Friend WithEvents TBpc_dir_name As System.Windows.Forms.TextBox
    Friend WithEvents Bpc_test As System.Windows.Forms.Button
    Friend WithEvents TPinfo As System.Windows.Forms.TabPage
    Friend WithEvents Lsoft_name2 As System.Windows.Forms.Label
    Friend WithEvents Lsoft_name As System.Windows.Forms.Label
    Friend WithEvents Lauthor As System.Windows.Forms.Label
    Friend WithEvents Lversion As System.Windows.Forms.Label
End Class
