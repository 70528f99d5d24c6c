' Holds settings and helpers shared across the program: file-name constants, the global gparam_*
' settings, small text helpers and the configuration round trip. SaveConfigFile writes each
' setting as a "key=value" line, LoadConfigFile reads them back into the same globals, and
' ApplyParamSettings then pushes them onto Form1's controls, so the call order is load, then
' apply. Option Strict Off is needed here because LoadConfigFile assigns string values straight
' into Integer globals and relies on implicit conversion.
Option Strict Off
Imports System.IO

Module my_fun
    'Dane używane przez wiele source codes
    Public Const VER As String = "1.0"
    ''' <summary>
    ''' Carriage return plus line feed, the Windows line break.
    ''' </summary>
    Public Const CNEWLINE As String = Chr(13) & Chr(10)
    ''' <summary>
    ''' The tab character that getsubstring uses to split records into fields.
    ''' </summary>
    Public Const SEPAR As Char = Chr(9)
    ''' <summary>
    ''' This relative path is resolved against the process's current working directory, not the
    ''' executable's folder.
    ''' </summary>
    Public Const DATA_DIR As String = "progwag\dane\"
    Public Const FILE_CONFIG As String = "konfig.txt"
    Public Const FILE_CLIENT As String = "klienci.txt"
    Public Const FILE_MATERIAL As String = "materialy.txt"
    Public Const FILE_WEIGHT As String = "pomiary.txt"
    Public Const FILE_USER As String = "operatorzy.txt"
    Public Const DEMOV As Boolean = True
    ''' <summary>
    ''' The gparam_* initial values are the defaults. They stay in effect when the config file is
    ''' missing or when an entry in it is rejected by LoadConfigFile.
    ''' </summary>
    Public gparam_data_font_size As Integer = 8
    Public gparam_display_font_size As Integer = 42
    Public gparam_run_maximized As Integer = 0
    Public gparam_change_apply_to As Integer = 1
    Public gparam_change_only_empty_cells As Integer = 0
    Public gparam_pc_dir_name As String = "\\moj_pc\prog_wag"
    Public gparam_pc_default_print As Integer = 1
    Public gparam_pc_send_rows As Integer = 1
    Public gparam_pc_table_num As Integer = 1
    Public gparam_rs_com As Integer = 1
    Public gparam_rs_speed As Integer = 9600


    'Function zamieniajaca znak kropki '.' na przecinek ','
    Function krop2przec(ByVal str As String)
        krop2przec = Replace(str, ".", ",")
    End Function

    ''' <summary>
    ''' Does the reverse of krop2przec: "12,5" becomes "12.5".
    ''' </summary>
    Function przec2krop(ByVal str As String)
        przec2krop = Replace(str, ",", ".")
    End Function

    '-----------------------------------------------
    '***********************************************
    'Function zwraca podstring z separatora "\t"
    '-----------------------------------------------
    '***********************************************
    Function getsubstring(ByVal str As String, ByVal snum As Integer)
        ' Returns field number snum, counted from zero, of a tab-separated string. It drops one
        ' leading field per loop pass and then cuts at the next tab. For example, with
        ' "a<TAB>b<TAB>c" and snum=1, the first pass leaves "b<TAB>c" and the result is "b". With
        ' snum=2 the result is "c", and with snum=3 it is "".
        Dim ret_char As Integer
        getsubstring = ""

        'jak nie ma
        If str = "" Then
            Exit Function
        End If

        ' A zero or negative snum skips the loop and returns the first field.
        While snum > 0
            ret_char = InStr(str, SEPAR)
            ' If there are fewer fields than snum+1, the result is an empty string, which looks
            ' the same as a field that really is empty.
            If ret_char = 0 Then
                getsubstring = ""
                Exit Function
            End If
            ' Keeps everything after the tab just found, which removes one field together with its
            ' separator.
            str = Right(str, Len(str) - ret_char)
            snum = snum - 1
        End While

        'ostatni znak
        ret_char = InStr(str, SEPAR)
        ' When no tab is left, this is the last field, so the whole remainder is returned.
        If ret_char = 0 Then
            getsubstring = str
            Exit Function
        End If

        'ten ostatni znak -1
        getsubstring = Left(str, ret_char - 1)

    End Function

    '----------------------------------------------------------------------
    'Funkcja wyswietla okno do wpisania tekstu, przekazuje tekst np do 
    'listview
    '----------------------------------------------------------------------
    Function GetInputText(ByVal win_title As String, ByVal desc As String, ByVal init_value As String, ByVal default_value As String)

        ' Fills in the shared Finput_text dialog and shows it modally. Only an OK result returns
        ' the edited text; Cancel or closing the window returns default_value instead of
        ' init_value.
        Finput_text.Text = win_title       'napis paska okna
        Finput_text.Ldesc.Text = desc      'napis w label opisujacy co ma być podane
        Finput_text.TBentry.Text = init_value        'tekst wstępny w okienku
        'wyswietla okienko
        If Finput_text.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            GetInputText = Finput_text.TBentry.Text
        Else
            GetInputText = default_value
        End If

    End Function
    '----------------------------------------------------------------------
    '----------------------------------------------------------------------

    Public Sub SaveConfigFile()
        Dim line As String

        Try
            ' The False argument overwrites the file, and the system default ANSI encoding is
            ' used. The key names, including the trailing "=", must match the ones LoadConfigFile
            ' compares against exactly, or those values will not be read back.
            Using swriteconfig As New StreamWriter(DATA_DIR & FILE_CONFIG, False, System.Text.Encoding.Default)
                With swriteconfig

                    line = "Czcionka_tabela_danych=" & gparam_data_font_size
                    .WriteLine(line)

                    line = "Czcionka_wyswietlacz=" & gparam_display_font_size
                    .WriteLine(line)

                    line = "Maksymalizuj_ekran_glowny=" & gparam_run_maximized
                    .WriteLine(line)

                    line = "Zmiany_zastosuj_do=" & gparam_change_apply_to
                    .WriteLine(line)

                    line = "Zmiany_tylko_puste_komorki=" & gparam_change_only_empty_cells
                    .WriteLine(line)

                    line = "Komputer_i_katalog=" & gparam_pc_dir_name
                    .WriteLine(line)

                    line = "Komputer_domyslny_wydruk=" & gparam_pc_default_print
                    .WriteLine(line)

                    line = "Komputer_wyslij_wiersze=" & gparam_pc_send_rows
                    .WriteLine(line)

                    line = "Komputer_numer_tabeli=" & gparam_pc_table_num
                    .WriteLine(line)

                    line = "RS_numer_portu=" & gparam_rs_com
                    .WriteLine(line)

                    line = "RS_predkosc_transmisji=" & gparam_rs_speed
                    .WriteLine(line)


                End With
            End Using
        Catch e As Exception
            ' A write error is only shown to the user and is not rethrown, so callers cannot tell
            ' that saving failed.
            MsgBox(e.Message, MsgBoxStyle.Exclamation, _
            "Błąd zapisu pliku (5)")
        End Try
    End Sub

    Public Sub LoadConfigFile()
        Dim line As String
        Dim pos As Integer
        Dim param As String
        Dim svalue As String

        'jak nie ma pliku - no to tamten wyżej sobie ustawi default'y
        If File.Exists(DATA_DIR & FILE_CONFIG) = False Then Exit Sub

        Try
            Using sreadconfig As New StreamReader(DATA_DIR & FILE_CONFIG, System.Text.Encoding.Default, False)
                With sreadconfig

                    Do
                        'czytanie wiersza
                        line = .ReadLine()
                        ' The line is split at the first "=". At end of file, ReadLine returns
                        ' Nothing, InStr then gives 0, and the check below skips that pass.
                        pos = InStr(line, "=")
                        'pomija koniec pliku lub błąd w pliku
                        If Not (line Is Nothing Or pos = 0 Or pos = Len(line)) Then
                            ' The key keeps its "=". For example, for "RS_numer_portu=3", pos is
                            ' 15, param is "RS_numer_portu=" and svalue is "3". At most 255
                            ' characters of the value are taken.
                            param = Left(line, pos)
                            svalue = Mid(line, pos + 1, 255)

                            If param = "Czcionka_tabela_danych=" Then
                                ' Each numeric setting accepts only the exact strings listed.
                                ' Anything else, including values with spaces around them, is
                                ' ignored and the previous value stays. The accepted string is
                                ' converted to Integer implicitly.
                                If svalue = "8" Or svalue = "9" Or svalue = "10" Or svalue = "11" Or svalue = "12" Then gparam_data_font_size = svalue
                            End If

                            If param = "Czcionka_wyswietlacz=" Then
                                If svalue = "42" Or svalue = "50" Or svalue = "60" Or svalue = "72" Then gparam_display_font_size = svalue
                            End If

                            If param = "Maksymalizuj_ekran_glowny=" Then
                                If svalue = "0" Or svalue = "1" Then gparam_run_maximized = svalue
                            End If

                            If param = "Zmiany_zastosuj_do=" Then
                                If svalue = "0" Or svalue = "1" Or svalue = "2" Then gparam_change_apply_to = svalue
                            End If

                            If param = "Zmiany_tylko_puste_komorki=" Then
                                If svalue = "0" Or svalue = "1" Then gparam_change_only_empty_cells = svalue
                            End If

                            ' The computer-and-folder path is the only entry taken without
                            ' checking its value.
                            If param = "Komputer_i_katalog=" Then
                                gparam_pc_dir_name = svalue
                            End If

                            If param = "Komputer_domyslny_wydruk=" Then
                                If svalue = "0" Or svalue = "1" Then gparam_pc_default_print = svalue
                            End If


                            If param = "Komputer_wyslij_wiersze=" Then
                                If svalue = "1" Or svalue = "2" Or svalue = "3" Then gparam_pc_send_rows = svalue
                            End If

                            If param = "Komputer_numer_tabeli=" Then
                                If svalue = "1" Or svalue = "2" Or svalue = "3" Or svalue = "4" Or svalue = "5" Then gparam_pc_table_num = svalue
                            End If

                            If param = "RS_numer_portu=" Then
                                If svalue = "1" Or svalue = "2" Or svalue = "3" Or svalue = "4" Or svalue = "5" Or svalue = "6" Or svalue = "7" Or svalue = "8" Or svalue = "9" Or svalue = "10" Or svalue = "11" Or svalue = "12" Or svalue = "13" Or svalue = "14" Or svalue = "15" Or svalue = "16" Then gparam_rs_com = svalue
                            End If

                            If param = "RS_predkosc_transmisji=" Then
                                ' Only these listed baud rates are accepted; any other value, for
                                ' example 19200, is ignored.
                                If svalue = "110" Or svalue = "300" Or svalue = "600" Or svalue = "1200" Or svalue = "2400" Or svalue = "9600" Or svalue = "14400" Then gparam_rs_speed = svalue
                            End If
                        End If

                    Loop Until line Is Nothing
                    .Close()
                End With
            End Using
        Catch e As Exception
            MsgBox(e.Message, MsgBoxStyle.Exclamation,
            "Błąd odczytu pliku konfiguracyjnego (1)")
        End Try

    End Sub
    

    Public Sub ApplyParamSettings()

        ' The list view is hidden while its font and column widths change and shown again at the
        ' end.
        Form1.LVdata.Visible = False
        Form1.LVdata.Font = New Font("Tahoma", gparam_data_font_size, FontStyle.Regular)

        ' Each supported data font size (8 to 12) has its own width table for columns 0 to 6, so
        ' the list view needs at least seven columns. A size outside that range changes the font
        ' but leaves the widths as they were.
        If gparam_data_font_size = 8 Then
            Form1.LVdata.Columns.Item(0).Width = 30
            Form1.LVdata.Columns.Item(1).Width = 120
            Form1.LVdata.Columns.Item(2).Width = 55
            Form1.LVdata.Columns.Item(3).Width = 70
            Form1.LVdata.Columns.Item(4).Width = 80
            Form1.LVdata.Columns.Item(5).Width = 80
            Form1.LVdata.Columns.Item(6).Width = 80
        End If

        If gparam_data_font_size = 9 Then
            Form1.LVdata.Columns.Item(0).Width = 35
            Form1.LVdata.Columns.Item(1).Width = 135
            Form1.LVdata.Columns.Item(2).Width = 60
            Form1.LVdata.Columns.Item(3).Width = 80
            Form1.LVdata.Columns.Item(4).Width = 90
            Form1.LVdata.Columns.Item(5).Width = 90
            Form1.LVdata.Columns.Item(6).Width = 90
        End If

        If gparam_data_font_size = 10 Then
            Form1.LVdata.Columns.Item(0).Width = 38
            Form1.LVdata.Columns.Item(1).Width = 140
            Form1.LVdata.Columns.Item(2).Width = 62
            Form1.LVdata.Columns.Item(3).Width = 80
            Form1.LVdata.Columns.Item(4).Width = 110
            Form1.LVdata.Columns.Item(5).Width = 110
            Form1.LVdata.Columns.Item(6).Width = 110
        End If

        If gparam_data_font_size = 11 Then
            Form1.LVdata.Columns.Item(0).Width = 40
            Form1.LVdata.Columns.Item(1).Width = 152
            Form1.LVdata.Columns.Item(2).Width = 68
            Form1.LVdata.Columns.Item(3).Width = 90
            Form1.LVdata.Columns.Item(4).Width = 120
            Form1.LVdata.Columns.Item(5).Width = 120
            Form1.LVdata.Columns.Item(6).Width = 120
        End If

        If gparam_data_font_size = 12 Then
            Form1.LVdata.Columns.Item(0).Width = 45
            Form1.LVdata.Columns.Item(1).Width = 172
            Form1.LVdata.Columns.Item(2).Width = 75
            Form1.LVdata.Columns.Item(3).Width = 95
            Form1.LVdata.Columns.Item(4).Width = 130
            Form1.LVdata.Columns.Item(5).Width = 130
            Form1.LVdata.Columns.Item(6).Width = 130
        End If

        Form1.LVdata.Visible = True

        Form1.Ldisplay.Font = New Font("Tahoma", gparam_display_font_size, FontStyle.Bold)
        ' The display panel's height follows the display font size. A size not listed here leaves
        ' the height unchanged.
        Select Case gparam_display_font_size
            Case 42
                Form1.Pdisplay.Height = 69
            Case 50
                Form1.Pdisplay.Height = 80
            Case 60
                Form1.Pdisplay.Height = 94
            Case 72
                Form1.Pdisplay.Height = 115
        End Select

        ' Only 1 maximizes the window; any other value restores it to normal size.
        If gparam_run_maximized = 1 Then
            Form1.WindowState = FormWindowState.Maximized
        Else
            Form1.WindowState = FormWindowState.Normal
        End If

    End Sub

End Module
