<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fsend2pc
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
        Me.RBsend_current = New System.Windows.Forms.RadioButton
        Me.RBsend_current_next = New System.Windows.Forms.RadioButton
        Me.RBsend_all = New System.Windows.Forms.RadioButton
        Me.CBprint = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Bok = New System.Windows.Forms.Button
        Me.Bcancel = New System.Windows.Forms.Button
        Me.CBtable_number = New System.Windows.Forms.ComboBox
        Me.Ltable_number = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RBsend_current
        '
        Me.RBsend_current.Location = New System.Drawing.Point(30, 72)
        Me.RBsend_current.Name = "RBsend_current"
        Me.RBsend_current.Size = New System.Drawing.Size(172, 20)
        Me.RBsend_current.TabIndex = 0
        Me.RBsend_current.Text = "Wyślij bieżący pomiar"
        '
        'RBsend_current_next
        '
        Me.RBsend_current_next.Location = New System.Drawing.Point(30, 98)
        Me.RBsend_current_next.Name = "RBsend_current_next"
        Me.RBsend_current_next.Size = New System.Drawing.Size(172, 20)
        Me.RBsend_current_next.TabIndex = 1
        Me.RBsend_current_next.Text = "Wyślij bieżący i następne"
        '
        'RBsend_all
        '
        Me.RBsend_all.Location = New System.Drawing.Point(30, 124)
        Me.RBsend_all.Name = "RBsend_all"
        Me.RBsend_all.Size = New System.Drawing.Size(172, 20)
        Me.RBsend_all.TabIndex = 2
        Me.RBsend_all.Text = "Wyślij wszystkie pomiary"
        '
        'CBprint
        '
        Me.CBprint.Location = New System.Drawing.Point(30, 174)
        Me.CBprint.Name = "CBprint"
        Me.CBprint.Size = New System.Drawing.Size(158, 20)
        Me.CBprint.TabIndex = 3
        Me.CBprint.Text = "Drukuj etykietę"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Bok)
        Me.Panel1.Controls.Add(Me.Bcancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 235)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 33)
        '
        'Bok
        '
        Me.Bok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Bok.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Bok.Location = New System.Drawing.Point(0, 0)
        Me.Bok.Name = "Bok"
        Me.Bok.Size = New System.Drawing.Size(117, 33)
        Me.Bok.TabIndex = 2
        Me.Bok.Text = "OK"
        '
        'Bcancel
        '
        Me.Bcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Bcancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.Bcancel.Location = New System.Drawing.Point(117, 0)
        Me.Bcancel.Name = "Bcancel"
        Me.Bcancel.Size = New System.Drawing.Size(123, 33)
        Me.Bcancel.TabIndex = 1
        Me.Bcancel.Text = "Anuluj"
        '
        'CBtable_number
        '
        Me.CBtable_number.Items.Add("1")
        Me.CBtable_number.Items.Add("2")
        Me.CBtable_number.Items.Add("3")
        Me.CBtable_number.Items.Add("4")
        Me.CBtable_number.Items.Add("5")
        Me.CBtable_number.Location = New System.Drawing.Point(186, 20)
        Me.CBtable_number.Name = "CBtable_number"
        Me.CBtable_number.Size = New System.Drawing.Size(33, 22)
        Me.CBtable_number.TabIndex = 4
        '
        'Ltable_number
        '
        Me.Ltable_number.Location = New System.Drawing.Point(30, 22)
        Me.Ltable_number.Name = "Ltable_number"
        Me.Ltable_number.Size = New System.Drawing.Size(150, 20)
        Me.Ltable_number.Text = "Numer tabeli docelowej:"
        '
        'Fsend2pc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96, 96)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Ltable_number)
        Me.Controls.Add(Me.CBtable_number)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.CBprint)
        Me.Controls.Add(Me.RBsend_all)
        Me.Controls.Add(Me.RBsend_current_next)
        Me.Controls.Add(Me.RBsend_current)
        Me.Menu = Me.mainMenu1
        Me.Name = "Fsend2pc"
        Me.Text = "Wysyłanie danych"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RBsend_current As System.Windows.Forms.RadioButton
    Friend WithEvents RBsend_current_next As System.Windows.Forms.RadioButton
    Friend WithEvents RBsend_all As System.Windows.Forms.RadioButton
    Friend WithEvents CBprint As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Bcancel As System.Windows.Forms.Button
    Friend WithEvents Bok As System.Windows.Forms.Button
    Friend WithEvents CBtable_number As System.Windows.Forms.ComboBox
    Friend WithEvents Ltable_number As System.Windows.Forms.Label
End Class
