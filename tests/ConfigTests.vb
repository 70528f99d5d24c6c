''' <summary>
''' Drives the settings dialog Fconfig from Form1's context menu. Chosen font sizes and maximizing
''' must show on Form1 as soon as the dialog closes with OK, and must land in the settings file once
''' Form1 closes. The PC folder check must write test.txt or report the error. Each test runs on its
''' own UI thread through Ui.Run, with dialogs answered in order by Answer.
''' </summary>
Public Class ConfigTests

    <Fact>
    Sub Settings_AreAppliedAndSavedWhenTheProgramCloses()
        Ui.Run(Sub()
                   Dim f = Open()
                   Answer(Sub() f.CMdisplay_MIconfig.PerformClick(),
                          Sub(d)
                              Dim c = CType(d, Fconfig)
                              ' Index 4 of the data font list is expected to mean 12 pt, which
                              ' also widens column 1 to 172.
                              c.CBdata_font_size.SelectedIndex = 4
                              c.CBdisplay_font_size.SelectedIndex = 3
                              c.CBmaximize.Checked = True
                              d.DialogResult = DialogResult.OK
                          End Sub)
                   Assert.Equal(12.0F, f.LVdata.Font.Size)
                   Assert.Equal(172, f.LVdata.Columns(1).Width)
                   Assert.Equal(72.0F, f.Ldisplay.Font.Size)
                   Assert.Equal(115, f.Pdisplay.Height)
                   ' Maximizing may take effect only after the window manager acts, so the width
                   ' is polled for up to 10 seconds.
                   WaitFor(Function() f.Width >= Screen.PrimaryScreen.WorkingArea.Width)
                   Assert.InRange(f.Width, Screen.PrimaryScreen.WorkingArea.Width, Integer.MaxValue)
                   f.CMdisplay_MIclose.PerformClick()
                   Dim saved = File.ReadAllLines(DATA_DIR & FILE_CONFIG)
                   Assert.Contains("Czcionka_tabela_danych=12", saved)
                   Assert.Contains("Czcionka_wyswietlacz=72", saved)
                   Assert.Contains("Maksymalizuj_ekran_glowny=1", saved)
               End Sub)
    End Sub

    <Fact>
    Sub TestConnection_WritesTestTxtOrShowsTheError()
        Ui.Run(Sub()
                   Dim folder = Path.Combine(Directory.GetCurrentDirectory(), "pc")
                   Directory.CreateDirectory(folder)
                   Dim f = Open()
                   Dim seen = Answer(Sub() f.CMdisplay_MIconfig.PerformClick(),
                                     Sub(d)
                                         Dim c = CType(d, Fconfig)
                                         c.TCconfig.SelectedTab = c.TPpc
                                         c.TBpc_dir_name.Text = folder
                                         c.Bpc_test.PerformClick()
                                         c.TBpc_dir_name.Text = "/no/such/folder"
                                         c.Bpc_test.PerformClick()
                                         d.DialogResult = DialogResult.Cancel
                                     End Sub, Accept)
                   Dim line = File.ReadAllText(folder & "\test.txt")
                   ' The file begins with a 19-character timestamp written within the last minute.
                   Assert.InRange(Date.Parse(line.Substring(0, 19)), Now.AddMinutes(-1), Now)
                   Assert.StartsWith("Błąd zapisu pliku (55)|", seen(1))
               End Sub)
    End Sub

    <Fact>
    Sub Close_ClosesTheWindowAndSavesTheSettings()
        Ui.Run(Sub()
                   Dim f = Open()
                   f.CMdisplay_MIclose.PerformClick()
                   Assert.True(f.IsDisposed)
                   Assert.True(File.Exists(DATA_DIR & FILE_CONFIG))
               End Sub)
    End Sub
End Class
