<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Finput_text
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
        Me.Pbuttons = New System.Windows.Forms.Panel()
        Me.Bok = New System.Windows.Forms.Button()
        Me.Bcancel = New System.Windows.Forms.Button()
        Me.Ptop.SuspendLayout()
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
        Me.Ptop.Size = New System.Drawing.Size(240, 64)
        '
        'TBentry
        '
        Me.TBentry.Location = New System.Drawing.Point(3, 35)
        Me.TBentry.Name = "TBentry"
        Me.TBentry.Size = New System.Drawing.Size(234, 21)
        Me.TBentry.TabIndex = 2
        '
        'Ldesc
        '
        Me.Ldesc.Location = New System.Drawing.Point(3, 10)
        Me.Ldesc.Name = "Ldesc"
        Me.Ldesc.Size = New System.Drawing.Size(234, 20)
        '
        'Pbuttons
        '
        Me.Pbuttons.Controls.Add(Me.Bok)
        Me.Pbuttons.Controls.Add(Me.Bcancel)
        Me.Pbuttons.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pbuttons.Location = New System.Drawing.Point(0, 64)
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
        'Finput_text
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Pbuttons)
        Me.Controls.Add(Me.Ptop)
        Me.Menu = Me.mainMenu1
        Me.Name = "Finput_text"
        Me.Text = "Finput_text"
        Me.Ptop.ResumeLayout(False)
        Me.Pbuttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Ptop As System.Windows.Forms.Panel
    Friend WithEvents TBentry As System.Windows.Forms.TextBox
    Friend WithEvents Ldesc As System.Windows.Forms.Label
    Friend WithEvents Pbuttons As System.Windows.Forms.Panel
    Friend WithEvents Bok As System.Windows.Forms.Button
    Friend WithEvents Bcancel As System.Windows.Forms.Button

End Class
