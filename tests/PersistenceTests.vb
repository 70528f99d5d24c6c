''' <summary>
''' Checks what survives reopening Form1. Settings are read from the config file at each open, an
''' emptied readings list stays empty, and a client list emptied by deleting its last name stays
''' empty.
''' </summary>
Public Class PersistenceTests

    <Fact>
    Sub Settings_AreReadAndAppliedAtEveryStartEvenWithNoReadings()
        Ui.Run(Sub()
                   ' A new process starts with the defaults.
                   gparam_data_font_size = 8
                   gparam_display_font_size = 42
                   gparam_rs_com = 1
                   ' A later valid value wins, an invalid or empty one and an unknown key change nothing.
                   File.WriteAllLines(DATA_DIR & FILE_CONFIG, {"Czcionka_tabela_danych=11", "Czcionka_tabela_danych=12", "Czcionka_tabela_danych=13",
                                                             "Czcionka_wyswietlacz=43", "Nieznany=50", "RS_numer_portu=3", "RS_numer_portu="})
                   ' Expected on load: data font 12, as the 13 is rejected; display font stays 42,
                   ' as the 43 is rejected; port stays 3, as the empty entry is ignored.
                   Dim f = Open()
                   Assert.Equal(12.0F, f.LVdata.Font.Size)
                   Assert.Equal(172, f.LVdata.Columns(1).Width)
                   Assert.Equal(42.0F, f.Ldisplay.Font.Size)
                   ' Closing writes the values in effect, not the lines that were read.
                   f.Close()
                   Dim saved = File.ReadAllLines(DATA_DIR & FILE_CONFIG)
                   Assert.Contains("Czcionka_tabela_danych=12", saved)
                   Assert.Contains("Czcionka_wyswietlacz=42", saved)
                   Assert.Contains("RS_numer_portu=3", saved)

                   ' Resetting the global shows that the next open reads the file again instead of
                   ' keeping the value in memory.
                   gparam_data_font_size = 8
                   Assert.Equal(12.0F, Open().LVdata.Font.Size)
               End Sub)
    End Sub

    <Fact>
    Sub DeleteAll_LeavesNoRowsAtTheNextStart()
        Ui.Run(Sub()
                   WriteRows("1|2026-12-01 10:00:00|12.5||||", "2|2026-12-01 10:05:00|13.0||||")
                   Dim f = Open()
                   Dim seen = Answer(Sub() f.CMdelete_MIdelete_all.PerformClick(), Accept)
                   Assert.Equal({"Usuń pomiar|Czy napewno usunąć wszystkie pomiary?"}, seen)
                   Assert.Empty(Rows())
                   f.Close()
                   ' A fresh default instance reloads the readings file, which must now be empty.
                   Open()
                   Assert.Empty(Rows())
               End Sub)
    End Sub

    <Fact>
    Sub DeletingTheLastClient_IsKeptWhenTheDialogOpensAgain()
        Ui.Run(Sub()
                   WriteRows("1|2026-12-01 10:00:00|12.5||||")
                   File.WriteAllLines(DATA_DIR & FILE_CLIENT, {"Jedyny"})
                   Dim f = Open()
                   f.LVdata.Items(0).Selected = True
                   Dim seen = Answer(Sub() f.Bclient.PerformClick(),
                                     Sub(d)
                                         CType(d, Fclient).LVclient.Items(0).Selected = True
                                         CType(d, Fclient).Bdelete.PerformClick()
                                     End Sub, Accept, Cancel)
                   Assert.Equal("Usuń klienta|Czy napewno usunąć klienta?", seen(1))
                   Dim left As Integer = -1
                   Answer(Sub() f.Bclient.PerformClick(),
                          Sub(d)
                              left = CType(d, Fclient).LVclient.Items.Count
                              d.DialogResult = DialogResult.Cancel
                          End Sub)
                   Assert.Equal(0, left)
                   ' The file still exists but holds no lines.
                   Assert.Empty(File.ReadAllLines(DATA_DIR & FILE_CLIENT))
               End Sub)
    End Sub
End Class
