''' <summary>
''' Sets up the send-to-PC dialog from the global pc settings: the print checkbox, the table number
''' choice and which rows to send.
''' </summary>
Public Class Fsend2pc

    Private Sub Fsend2pc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Bcancel.Width = Me.Width / 2
        If gparam_pc_default_print = 1 Then
            CBprint.Checked = True
        Else
            CBprint.Checked = False
        End If
        ' The stored table number is one-based and the combo index is zero-based, so a setting of
        ' 1 selects index 0.
        CBtable_number.SelectedIndex = gparam_pc_table_num - 1

        select case gparam_pc_send_rows
            case 1
                RBsend_current.Checked = True
            case 2
                RBsend_current_next.Checked = True
            case 3
                RBsend_all.Checked = True
        end select
    End Sub


End Class
