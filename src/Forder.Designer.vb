<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Forder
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
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.Ptop = New System.Windows.Forms.Panel()
        Me.TBentry = New System.Windows.Forms.TextBox()
        Me.Ldesc = New System.Windows.Forms.Label()
        Me.Papply_to = New System.Windows.Forms.Panel()
        Me.CBonly_empty_cells = New System.Windows.Forms.CheckBox()
        Me.Lapply_to = New System.Windows.Forms.Label()
        Me.CBapply_to = New System.Windows.Forms.ComboBox()
        Me.Pbuttons = New System.Windows.Forms.Panel()
        Me.Bok = New System.Windows.Forms.Button()
        Me.Bcancel = New System.Windows.Forms.Button()
        Me.Ptop.SuspendLayout()
        Me.Papply_to.SuspendLayout()
        Me.Pbuttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ptop
        '
        Me.Ptop.Controls.Add(Me.TBentry)
        Me.Ptop.Controls.Add(Me.Ldesc)
        Me.Ptop.Dock = System.Windows.Forms.DockStyle.Top
        Me.Ptop.Location = New System.Drawing.Point(0, 0)
        Me.Ptop.Name = "Ptop"
        Me.Ptop.Size = New System.Drawing.Size(240, 44)
        '
        'TBentry
        '
        Me.TBentry.Location = New System.Drawing.Point(118, 12)
        Me.TBentry.Name = "TBentry"
        Me.TBentry.Size = New System.Drawing.Size(116, 21)
        Me.TBentry.TabIndex = 2
        '
        'Ldesc
        '
        Me.Ldesc.Location = New System.Drawing.Point(3, 13)
        Me.Ldesc.Name = "Ldesc"
        Me.Ldesc.Size = New System.Drawing.Size(110, 20)
        Me.Ldesc.Text = "Podaj numer WZ:"
        '
        'Papply_to
        '
        Me.Papply_to.Controls.Add(Me.CBonly_empty_cells)
        Me.Papply_to.Controls.Add(Me.Lapply_to)
        Me.Papply_to.Controls.Add(Me.CBapply_to)
        Me.Papply_to.Dock = System.Windows.Forms.DockStyle.Top
        Me.Papply_to.Location = New System.Drawing.Point(0, 44)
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
        Me.Pbuttons.Controls.Add(Me.Bcancel)
        Me.Pbuttons.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pbuttons.Location = New System.Drawing.Point(0, 107)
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
        'Forder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Pbuttons)
        Me.Controls.Add(Me.Papply_to)
        Me.Controls.Add(Me.Ptop)
        Me.Menu = Me.mainMenu1
        Me.Name = "Forder"
        Me.Text = "Numer WZ"
        Me.Ptop.ResumeLayout(False)
        Me.Papply_to.ResumeLayout(False)
        Me.Pbuttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Ptop As System.Windows.Forms.Panel
    Friend WithEvents TBentry As System.Windows.Forms.TextBox
    Friend WithEvents Ldesc As System.Windows.Forms.Label
    Friend WithEvents Papply_to As System.Windows.Forms.Panel
    Friend WithEvents CBonly_empty_cells As System.Windows.Forms.CheckBox
    Friend WithEvents Lapply_to As System.Windows.Forms.Label
    Friend WithEvents CBapply_to As System.Windows.Forms.ComboBox
    Friend WithEvents Pbuttons As System.Windows.Forms.Panel
    Friend WithEvents Bok As System.Windows.Forms.Button
    Friend WithEvents Bcancel As System.Windows.Forms.Button

End Class
