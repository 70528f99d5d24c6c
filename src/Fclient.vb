' Keeps a list of client names in a ListView, one name per line of a text file. The load handler
' fills the list from the file, and each add or delete button click ends by rewriting the whole
' file from the list through SaveDataFile. New names are placed alphabetically, so the list order
' is the order written to disk. The load handler also sets the apply-to and empty-cells controls
' from the global gparam values.
Option Explicit On
Option Strict On

Public Class Fclient

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''' Zapisanie DANYCH do pliku DANYCH                        ''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub SaveDataFile()

        Dim i As Integer, linia As String

        ' otwarcie pliku do zapisu
        Try
            ' Passing False truncates the file, so the file is rebuilt from the list in display
            ' order, one item text per line.
            Using sw As New System.IO.StreamWriter(DATA_DIR & FILE_CLIENT, False, System.Text.Encoding.Default)
                For i = 0 To LVclient.Items.Count - 1

                    ' pobranie klienta
                    linia = LVclient.Items(i).Text

                    ' zapis klienta
                    sw.WriteLine(linia)
                Next
            End Using
        Catch ex As Exception
            ' Any I/O failure is only reported, so the list and the file can then differ until the
            ' next successful save.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Błąd zapisu pliku (10)")
        End Try

    End Sub

    Private Sub Fclient_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' ustawienie przycisków
        Bcancel.Width = CInt((Me.Width - (Badd.Width + Bdelete.Width)) / 2)

        ' pozycja lisy
        CBapply_to.SelectedIndex = gparam_change_apply_to

        ' Any nonzero value of the parameter ticks the checkbox.
        If gparam_change_only_empty_cells = 0 Then CBonly_empty_cells.Checked = False Else CBonly_empty_cells.Checked = True


        ' odczyt plików danych
        LVclient.Items.Clear()

        ' Powstanie pliku nie musi nastapić od razu
        If Not System.IO.File.Exists(DATA_DIR & FILE_CLIENT) Then Exit Sub

        ' otwarcie i odczyt pliku (1)
        Dim linia As String
        Try
            Dim LI As System.Windows.Forms.ListViewItem
            Using sr As New System.IO.StreamReader(DATA_DIR & FILE_CLIENT, System.Text.Encoding.Default, False)
                Do
                    ' przydział pozycji LI
                    LI = New System.Windows.Forms.ListViewItem
                    ' ReadLine returns Nothing at end of file, which ends the loop, and the
                    ' ListViewItem created for that last pass is never added.
                    linia = sr.ReadLine
                    If Not linia Is Nothing Then
                        LI.Text = linia
                        ' Wpisanie i dodanie pozyci LV
                        LVclient.Items.Add(LI)
                    End If
                Loop Until linia Is Nothing
                sr.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Błąd odczytu pliku klientów (1)")
        End Try
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''' Przycisk + dodanie klienta                              ''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Badd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Badd.Click

        ' pobranie nazwy klienta
        Dim nazwa As String
        ' An empty answer adds nothing, but the file is still rewritten below.
        nazwa = CStr(my_fun.GetInputText("Nowy klient", "Podaj nazwę nowego klienta:", "", ""))
        If nazwa <> "" Then

            ' dodanie nowej pozycji
            Dim LI As New System.Windows.Forms.ListViewItem
            LI.Text = nazwa
            LVclient.Items.Add(LI)

            Dim X As Integer, i As Integer
            X = 0

            ' ustawienie alfabeyczne
            If LVclient.Items.Count > 1 Then

                ' czy istniejace pozycje sa przed nowa pozycja
                Do While LVclient.Items(X).Text < nazwa : X += 1
                Loop

                ' jesli jest nowa pozycja przed istniejacymi
                If X < LVclient.Items.Count - 1 Then
                    ' przesuniecie istniejacych pozycji 
                    For i = LVclient.Items.Count - 1 To X + 1 Step -1
                        ' Each item is shifted down by copying its text rather than moving items.
                        ' Example: Anna, Ewa plus Bartek gives X = 1, then Items(2) becomes Ewa
                        ' and Items(1) becomes Bartek.
                        LVclient.Items(i).Text = LVclient.Items(i - 1).Text
                    Next
                    ' zapisanie  nowuych danych
                    LVclient.Items(X).Text = nazwa
                End If
            End If

            ' Only the first selected index is cleared before the new position is selected and
            ' scrolled into view.
            If LVclient.SelectedIndices.Count > 0 Then LVclient.Items(LVclient.SelectedIndices.Item(0)).Selected = False

            LVclient.Items(X).Selected = True
            LVclient.Items(X).Focused = True
            LVclient.Focus()
            LVclient.EnsureVisible(X)
        End If

        SaveDataFile()

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''' Przycisk X usunięcie klienta                            ''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub Bdelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bdelete.Click

        If LVclient.SelectedIndices.Count = 0 Then
            MsgBox("Nie wskazano żadnego klienta.", MsgBoxStyle.Exclamation, "Błąd!")
            Exit Sub
        End If

        If MsgBox("Czy napewno usunąć klienta?", MsgBoxStyle.YesNo, "Usuń klienta") = MsgBoxResult.Yes Then
            Dim LI As System.Windows.Forms.ListViewItem
            ' Only the first selected client is removed.
            LI = LVclient.Items(LVclient.SelectedIndices.Item(0))
            LVclient.Items.Remove(LI)
        End If

        ' The file is rewritten even when the user answers No.
        SaveDataFile()
    End Sub

End Class
