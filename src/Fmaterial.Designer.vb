<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fmaterial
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
        Me.Pbottom = New System.Windows.Forms.Panel
        Me.Papply_to = New System.Windows.Forms.Panel
        Me.CBonly_empty_cells = New System.Windows.Forms.CheckBox
        Me.Lapply_to = New System.Windows.Forms.Label
        Me.CBapply_to = New System.Windows.Forms.ComboBox
        Me.Pbuttons = New System.Windows.Forms.Panel
        Me.Bok = New System.Windows.Forms.Button
        Me.Badd = New System.Windows.Forms.Button
        Me.Bdelete = New System.Windows.Forms.Button
        Me.Bcancel = New System.Windows.Forms.Button
        Me.LVmaterial = New System.Windows.Forms.ListView
        Me.Material = New System.Windows.Forms.ColumnHeader
        Me.Pbottom.SuspendLayout()
        Me.Papply_to.SuspendLayout()
        Me.Pbuttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pbottom
        '
        Me.Pbottom.Controls.Add(Me.Papply_to)
        Me.Pbottom.Controls.Add(Me.Pbuttons)
        Me.Pbottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Pbottom.Location = New System.Drawing.Point(0, 177)
        Me.Pbottom.Name = "Pbottom"
        Me.Pbottom.Size = New System.Drawing.Size(240, 91)
        '
        'Papply_to
        '
        Me.Papply_to.Controls.Add(Me.CBonly_empty_cells)
        Me.Papply_to.Controls.Add(Me.Lapply_to)
        Me.Papply_to.Controls.Add(Me.CBapply_to)
        Me.Papply_to.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Papply_to.Location = New System.Drawing.Point(0, -5)
        Me.Papply_to.Name = "Papply_to"
        Me.Papply_to.Size = New System.Drawing.Size(240, 63)
        '
        'CBonly_empty_cells
        '
        Me.CBonly_empty_cells.Location = New System.Drawing.Point(18, 37)
        Me.CBonly_empty_cells.Name = "CBonly_empty_cells"
        Me.CBonly_empty_cells.Size = New System.Drawing.Size(202, 20)
        Me.CBonly_empty_cells.TabIndex = 5
        Me.CBonly_empty_cells.Text = "Modyfikuj tylko puste komórki"
        '
        'Lapply_to
        '
        Me.Lapply_to.Location = New System.Drawing.Point(9, 15)
        Me.Lapply_to.Name = "Lapply_to"
        Me.Lapply_to.Size = New System.Drawing.Size(75, 20)
        Me.Lapply_to.Text = "Zastosuj do"
        '
        'CBapply_to
        '
        Me.CBapply_to.Items.Add("bieżącego pomiaru")
        Me.CBapply_to.Items.Add("bieżącego i wcześniejszych")
        Me.CBapply_to.Items.Add("bieżącego i późniejszych")
        Me.CBapply_to.Location = New System.Drawing.Point(85, 13)
        Me.CBapply_to.Name = "CBapply_to"
        Me.CBapply_to.Size = New System.Drawing.Size(149, 22)
        Me.CBapply_to.TabIndex = 3
        '
        'Pbuttons
        '
        Me.Pbuttons.Controls.Add(Me.Bok)
        Me.Pbuttons.Controls.Add(Me.Badd)
        Me.Pbuttons.Controls.Add(Me.Bdelete)
        Me.Pbuttons.Controls.Add(Me.Bcancel)
        Me.Pbuttons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Pbuttons.Location = New System.Drawing.Point(0, 58)
        Me.Pbuttons.Name = "Pbuttons"
        Me.Pbuttons.Size = New System.Drawing.Size(240, 33)
        '
        'Bok
        '
        Me.Bok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Bok.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Bok.Location = New System.Drawing.Point(0, 0)
        Me.Bok.Name = "Bok"
        Me.Bok.Size = New System.Drawing.Size(90, 33)
        Me.Bok.TabIndex = 6
        Me.Bok.Text = "OK"
        '
        'Badd
        '
        Me.Badd.Dock = System.Windows.Forms.DockStyle.Right
        Me.Badd.Location = New System.Drawing.Point(90, 0)
        Me.Badd.Name = "Badd"
        Me.Badd.Size = New System.Drawing.Size(45, 33)
        Me.Badd.TabIndex = 5
        Me.Badd.Text = "+"
        '
        'Bdelete
        '
        Me.Bdelete.Dock = System.Windows.Forms.DockStyle.Right
        Me.Bdelete.ForeColor = System.Drawing.Color.Red
        Me.Bdelete.Location = New System.Drawing.Point(135, 0)
        Me.Bdelete.Name = "Bdelete"
        Me.Bdelete.Size = New System.Drawing.Size(45, 33)
        Me.Bdelete.TabIndex = 4
        Me.Bdelete.Text = "X"
        '
        'Bcancel
        '
        Me.Bcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Bcancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.Bcancel.Location = New System.Drawing.Point(180, 0)
        Me.Bcancel.Name = "Bcancel"
        Me.Bcancel.Size = New System.Drawing.Size(60, 33)
        Me.Bcancel.TabIndex = 3
        Me.Bcancel.Text = "Anuluj"
        '
        'LVmaterial
        '
        Me.LVmaterial.Columns.Add(Me.Material)
        Me.LVmaterial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVmaterial.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LVmaterial.FullRowSelect = True
        Me.LVmaterial.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVmaterial.Location = New System.Drawing.Point(0, 0)
        Me.LVmaterial.Name = "LVmaterial"
        Me.LVmaterial.Size = New System.Drawing.Size(240, 177)
        Me.LVmaterial.TabIndex = 12
        Me.LVmaterial.View = System.Windows.Forms.View.Details
        '
        'Material
        '
        Me.Material.Text = "Nazwa materiału"
        Me.Material.Width = 215
        '
        'Fmaterial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96, 96)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.LVmaterial)
        Me.Controls.Add(Me.Pbottom)
        Me.Menu = Me.mainMenu1
        Me.Name = "Fmaterial"
        Me.Text = "Materiały"
        Me.Pbottom.ResumeLayout(False)
        Me.Papply_to.ResumeLayout(False)
        Me.Pbuttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pbottom As System.Windows.Forms.Panel
    Friend WithEvents Papply_to As System.Windows.Forms.Panel
    Friend WithEvents CBonly_empty_cells As System.Windows.Forms.CheckBox
    Friend WithEvents Lapply_to As System.Windows.Forms.Label
    Friend WithEvents CBapply_to As System.Windows.Forms.ComboBox
    Friend WithEvents Pbuttons As System.Windows.Forms.Panel
    Friend WithEvents Bok As System.Windows.Forms.Button
    Friend WithEvents Badd As System.Windows.Forms.Button
    Friend WithEvents Bdelete As System.Windows.Forms.Button
    Friend WithEvents Bcancel As System.Windows.Forms.Button
    Friend WithEvents LVmaterial As System.Windows.Forms.ListView
    Friend WithEvents Material As System.Windows.Forms.ColumnHeader
End Class
