<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SBconfig = New System.Windows.Forms.StatusBar
        Me.Pbuttons = New System.Windows.Forms.Panel
        Me.Bsend = New System.Windows.Forms.Button
        Me.Bclient = New System.Windows.Forms.Button
        Me.Buser = New System.Windows.Forms.Button
        Me.Bmaterial = New System.Windows.Forms.Button
        Me.Border = New System.Windows.Forms.Button
        Me.Bdelete = New System.Windows.Forms.Button
        Me.CMdelete = New System.Windows.Forms.ContextMenu
        Me.CMdelete_MIdelete = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.CMdelete_MIdelete_all = New System.Windows.Forms.MenuItem
        Me.CMdelete_MIdelete_all_before = New System.Windows.Forms.MenuItem
        Me.CMdelete_MIdelete_all_after = New System.Windows.Forms.MenuItem
        Me.Pdisplay = New System.Windows.Forms.Panel
        Me.Lunit = New System.Windows.Forms.Label
        Me.Bsymul_down = New System.Windows.Forms.Button
        Me.Bsymul_up = New System.Windows.Forms.Button
        Me.Ldisplay = New System.Windows.Forms.Label
        Me.CMdisplay = New System.Windows.Forms.ContextMenu
        Me.CMdisplay_MIconfig = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.CMdisplay_MIclose = New System.Windows.Forms.MenuItem
        Me.Badd_weight = New System.Windows.Forms.Button
        Me.LVdata = New System.Windows.Forms.ListView
        Me.num = New System.Windows.Forms.ColumnHeader
        Me.time = New System.Windows.Forms.ColumnHeader
        Me.weight = New System.Windows.Forms.ColumnHeader
        Me.order = New System.Windows.Forms.ColumnHeader
        Me.material = New System.Windows.Forms.ColumnHeader
        Me.user = New System.Windows.Forms.ColumnHeader
        Me.client = New System.Windows.Forms.ColumnHeader
        Me.Pbuttons.SuspendLayout()
        Me.Pdisplay.SuspendLayout()
        Me.SuspendLayout()
        '
        'SBconfig
        '
        Me.SBconfig.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SBconfig.Location = New System.Drawing.Point(0, 276)
        Me.SBconfig.Name = "SBconfig"
        Me.SBconfig.Size = New System.Drawing.Size(240, 18)
        Me.SBconfig.Text = "Brak połączenia z wagą (tryb symulacji)"
        '
        'Pbuttons
        '
        Me.Pbuttons.Controls.Add(Me.Bsend)
        Me.Pbuttons.Controls.Add(Me.Bclient)
        Me.Pbuttons.Controls.Add(Me.Buser)
        Me.Pbuttons.Controls.Add(Me.Bmaterial)
        Me.Pbuttons.Controls.Add(Me.Border)
        Me.Pbuttons.Controls.Add(Me.Bdelete)
        Me.Pbuttons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Pbuttons.Location = New System.Drawing.Point(0, 243)
        Me.Pbuttons.Name = "Pbuttons"
        Me.Pbuttons.Size = New System.Drawing.Size(240, 33)
        '
        'Bsend
        '
        Me.Bsend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Bsend.Location = New System.Drawing.Point(220, 0)
        Me.Bsend.Name = "Bsend"
        Me.Bsend.Size = New System.Drawing.Size(20, 33)
        Me.Bsend.TabIndex = 5
        Me.Bsend.Text = ">>"
        '
        'Bclient
        '
        Me.Bclient.Dock = System.Windows.Forms.DockStyle.Left
        Me.Bclient.Location = New System.Drawing.Point(176, 0)
        Me.Bclient.Name = "Bclient"
        Me.Bclient.Size = New System.Drawing.Size(44, 33)
        Me.Bclient.TabIndex = 4
        Me.Bclient.Text = "Kli"
        '
        'Buser
        '
        Me.Buser.Dock = System.Windows.Forms.DockStyle.Left
        Me.Buser.Location = New System.Drawing.Point(132, 0)
        Me.Buser.Name = "Buser"
        Me.Buser.Size = New System.Drawing.Size(44, 33)
        Me.Buser.TabIndex = 3
        Me.Buser.Text = "Ope"
        '
        'Bmaterial
        '
        Me.Bmaterial.Dock = System.Windows.Forms.DockStyle.Left
        Me.Bmaterial.Location = New System.Drawing.Point(88, 0)
        Me.Bmaterial.Name = "Bmaterial"
        Me.Bmaterial.Size = New System.Drawing.Size(44, 33)
        Me.Bmaterial.TabIndex = 2
        Me.Bmaterial.Text = "Mat"
        '
        'Border
        '
        Me.Border.Dock = System.Windows.Forms.DockStyle.Left
        Me.Border.Location = New System.Drawing.Point(44, 0)
        Me.Border.Name = "Border"
        Me.Border.Size = New System.Drawing.Size(44, 33)
        Me.Border.TabIndex = 1
        Me.Border.Text = "Zam"
        '
        'Bdelete
        '
        Me.Bdelete.ContextMenu = Me.CMdelete
        Me.Bdelete.Dock = System.Windows.Forms.DockStyle.Left
        Me.Bdelete.ForeColor = System.Drawing.Color.Red
        Me.Bdelete.Location = New System.Drawing.Point(0, 0)
        Me.Bdelete.Name = "Bdelete"
        Me.Bdelete.Size = New System.Drawing.Size(44, 33)
        Me.Bdelete.TabIndex = 0
        Me.Bdelete.Text = "X"
        '
        'CMdelete
        '
        Me.CMdelete.MenuItems.Add(Me.CMdelete_MIdelete)
        Me.CMdelete.MenuItems.Add(Me.MenuItem2)
        Me.CMdelete.MenuItems.Add(Me.CMdelete_MIdelete_all)
        Me.CMdelete.MenuItems.Add(Me.CMdelete_MIdelete_all_before)
        Me.CMdelete.MenuItems.Add(Me.CMdelete_MIdelete_all_after)
        '
        'CMdelete_MIdelete
        '
        Me.CMdelete_MIdelete.Text = "Usuń bieżący pomiar"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "-"
        '
        'CMdelete_MIdelete_all
        '
        Me.CMdelete_MIdelete_all.Text = "Usuń wszystkie pomiary"
        '
        'CMdelete_MIdelete_all_before
        '
        Me.CMdelete_MIdelete_all_before.Text = "Usuń bieżący i wcześniejsze"
        '
        'CMdelete_MIdelete_all_after
        '
        Me.CMdelete_MIdelete_all_after.Text = "Usuń bieżący i późniejsze"
        '
        'Pdisplay
        '
        Me.Pdisplay.Controls.Add(Me.Lunit)
        Me.Pdisplay.Controls.Add(Me.Bsymul_down)
        Me.Pdisplay.Controls.Add(Me.Bsymul_up)
        Me.Pdisplay.Controls.Add(Me.Ldisplay)
        Me.Pdisplay.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pdisplay.Location = New System.Drawing.Point(0, 0)
        Me.Pdisplay.Name = "Pdisplay"
        Me.Pdisplay.Size = New System.Drawing.Size(240, 69)
        '
        'Lunit
        '
        Me.Lunit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lunit.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Lunit.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Lunit.Location = New System.Drawing.Point(225, 0)
        Me.Lunit.Name = "Lunit"
        Me.Lunit.Size = New System.Drawing.Size(15, 14)
        Me.Lunit.Text = "kg"
        '
        'Bsymul_down
        '
        Me.Bsymul_down.Location = New System.Drawing.Point(0, 34)
        Me.Bsymul_down.Name = "Bsymul_down"
        Me.Bsymul_down.Size = New System.Drawing.Size(28, 28)
        Me.Bsymul_down.TabIndex = 2
        Me.Bsymul_down.Text = "-"
        '
        'Bsymul_up
        '
        Me.Bsymul_up.Location = New System.Drawing.Point(0, 0)
        Me.Bsymul_up.Name = "Bsymul_up"
        Me.Bsymul_up.Size = New System.Drawing.Size(28, 28)
        Me.Bsymul_up.TabIndex = 1
        Me.Bsymul_up.Text = "+"
        '
        'Ldisplay
        '
        Me.Ldisplay.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Ldisplay.ContextMenu = Me.CMdisplay
        Me.Ldisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ldisplay.Font = New System.Drawing.Font("Tahoma", 42.0!, System.Drawing.FontStyle.Bold)
        Me.Ldisplay.Location = New System.Drawing.Point(0, 0)
        Me.Ldisplay.Name = "Ldisplay"
        Me.Ldisplay.Size = New System.Drawing.Size(240, 69)
        Me.Ldisplay.Text = "123.45"
        Me.Ldisplay.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CMdisplay
        '
        Me.CMdisplay.MenuItems.Add(Me.CMdisplay_MIconfig)
        Me.CMdisplay.MenuItems.Add(Me.MenuItem1)
        Me.CMdisplay.MenuItems.Add(Me.CMdisplay_MIclose)
        '
        'CMdisplay_MIconfig
        '
        Me.CMdisplay_MIconfig.Text = "Ustawienia..."
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "-"
        '
        'CMdisplay_MIclose
        '
        Me.CMdisplay_MIclose.Text = "Zamknij program"
        '
        'Badd_weight
        '
        Me.Badd_weight.Dock = System.Windows.Forms.DockStyle.Top
        Me.Badd_weight.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Badd_weight.ForeColor = System.Drawing.Color.Blue
        Me.Badd_weight.Location = New System.Drawing.Point(0, 69)
        Me.Badd_weight.Name = "Badd_weight"
        Me.Badd_weight.Size = New System.Drawing.Size(240, 37)
        Me.Badd_weight.TabIndex = 33
        Me.Badd_weight.Text = "Dodaj pomiar"
        '
        'LVdata
        '
        Me.LVdata.Columns.Add(Me.num)
        Me.LVdata.Columns.Add(Me.time)
        Me.LVdata.Columns.Add(Me.weight)
        Me.LVdata.Columns.Add(Me.order)
        Me.LVdata.Columns.Add(Me.material)
        Me.LVdata.Columns.Add(Me.user)
        Me.LVdata.Columns.Add(Me.client)
        Me.LVdata.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVdata.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LVdata.FullRowSelect = True
        Me.LVdata.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVdata.Location = New System.Drawing.Point(0, 106)
        Me.LVdata.Name = "LVdata"
        Me.LVdata.Size = New System.Drawing.Size(240, 137)
        Me.LVdata.TabIndex = 34
        Me.LVdata.View = System.Windows.Forms.View.Details
        '
        'num
        '
        Me.num.Text = "nr"
        Me.num.Width = 30
        '
        'time
        '
        Me.time.Text = "czas pobrania"
        Me.time.Width = 120
        '
        'weight
        '
        Me.weight.Text = "masa"
        Me.weight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.weight.Width = 55
        '
        'order
        '
        Me.order.Text = "zamówienie"
        Me.order.Width = 70
        '
        'material
        '
        Me.material.Text = "materiał"
        Me.material.Width = 80
        '
        'user
        '
        Me.user.Text = "operator"
        Me.user.Width = 80
        '
        'client
        '
        Me.client.Text = "klient"
        Me.client.Width = 80
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.Controls.Add(Me.LVdata)
        Me.Controls.Add(Me.Badd_weight)
        Me.Controls.Add(Me.Pdisplay)
        Me.Controls.Add(Me.Pbuttons)
        Me.Controls.Add(Me.SBconfig)
        Me.Name = "Form1"
        Me.Text = "Waga - archiwizacja"
        Me.Pbuttons.ResumeLayout(False)
        Me.Pdisplay.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents SBconfig As System.Windows.Forms.StatusBar
    Friend WithEvents Pbuttons As System.Windows.Forms.Panel
    Friend WithEvents Bclient As System.Windows.Forms.Button
    Friend WithEvents Buser As System.Windows.Forms.Button
    Friend WithEvents Bmaterial As System.Windows.Forms.Button
    Friend WithEvents Border As System.Windows.Forms.Button
    Friend WithEvents Bdelete As System.Windows.Forms.Button
    Friend WithEvents Bsend As System.Windows.Forms.Button
    Friend WithEvents Pdisplay As System.Windows.Forms.Panel
    Friend WithEvents Ldisplay As System.Windows.Forms.Label
    Friend WithEvents Badd_weight As System.Windows.Forms.Button
    Friend WithEvents LVdata As System.Windows.Forms.ListView
    Friend WithEvents num As System.Windows.Forms.ColumnHeader
    Friend WithEvents time As System.Windows.Forms.ColumnHeader
    Friend WithEvents weight As System.Windows.Forms.ColumnHeader
    Friend WithEvents order As System.Windows.Forms.ColumnHeader
    Friend WithEvents material As System.Windows.Forms.ColumnHeader
    Friend WithEvents user As System.Windows.Forms.ColumnHeader
    Friend WithEvents client As System.Windows.Forms.ColumnHeader
    Friend WithEvents Bsymul_down As System.Windows.Forms.Button
    Friend WithEvents Bsymul_up As System.Windows.Forms.Button
    Friend WithEvents CMdelete As System.Windows.Forms.ContextMenu
    Friend WithEvents CMdelete_MIdelete As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents CMdelete_MIdelete_all As System.Windows.Forms.MenuItem
    Friend WithEvents CMdelete_MIdelete_all_before As System.Windows.Forms.MenuItem
    Friend WithEvents CMdelete_MIdelete_all_after As System.Windows.Forms.MenuItem
    Friend WithEvents CMdisplay As System.Windows.Forms.ContextMenu
    Friend WithEvents CMdisplay_MIconfig As System.Windows.Forms.MenuItem
    Friend WithEvents CMdisplay_MIclose As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Lunit As System.Windows.Forms.Label

End Class
