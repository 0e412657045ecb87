Imports System.IO

''' <summary>The constants editor, Error Setting and Configure, each opened from the main window.</summary>
Public Class DialogTests

    ''' <summary>The value and two-sigma boxes, in the order ACT, VNV, NV, LIFE, GYM, FERT, deltaT2X, GLAC.</summary>
    Private Shared Function Boxes(ByVal d As GeoCarb_Constants) As String
        ' Each constant contributes its value box and then its two-sigma box, so the box numbers
        ' run out of order (VNV is TextBox4 then TextBox3). Joining the sixteen texts with single
        ' spaces gives one string that a test compares whole.
        Return String.Join(" ", {d.TextBox1, d.TextBox2, d.TextBox4, d.TextBox3, d.TextBox8, d.TextBox7, d.TextBox6, d.TextBox5,
                                 d.TextBox10, d.TextBox9, d.TextBox12, d.TextBox11, d.TextBox14, d.TextBox13, d.TextBox16, d.TextBox15}.Select(Function(b) b.Text))
    End Function

    Private Shared Function Field(ByVal file As String, ByVal name As String, ByVal k As Integer) As String
        ' Finds the one row that starts with the name and a comma, and returns its k-th comma
        ' field, counting from 1. Single throws when no row matches or when several do. In these
        ' files field 5 holds a value and field 6 holds its two-sigma.
        Return IO.File.ReadAllLines(file).Single(Function(l) l.StartsWith(name & ",")).Split(","c)(k - 1)
    End Function

    <Fact>
    Sub ConstantsOpenWithTheEightConstants()
        UI.Run(Sub()
            Dim form = UI.MainWindow()
            Dim shown As String = Nothing
            UI.InDialog(Of GeoCarb_Constants)(form.UboutConstantsToolStripMenuItem, Sub(d) shown = Boxes(d))
            ' Read in pairs: ACT 0.09 ± 0.02, VNV 5 ± 2, NV 0.0075 ± 0.003, LIFE 0.5 ± 0.08, GYM
            ' 0.875 ± 0.1, FERT 0.4 ± 0.15, deltaT2X 3 ± 0.8, GLAC 2 ± 0.4.
            Assert.Equal("0.09 0.02 5 2 0.0075 0.003 0.5 0.08 0.875 0.1 0.4 0.15 3 0.8 2 0.4", shown)
            form.Close()
        End Sub)
    End Sub

    <Fact>
    Sub SaveChangesRewritesTheRowsAndTheNextRunUsesThem()
        Dim folder = UI.DataFolder()
        Dim work = Path.Combine(folder, "GEOCARB_input_summaries.csv")
        Dim eight = {"ACT,", "VNV,", "NV,", "LIFE,", "GYM,", "FERT,", "deltaT2X,", "GLAC,"}
        ' The trailing comma on each name makes a row match only that exact name. others keeps
        ' every remaining row, so the test can check that the save left them as they were.
        Dim others = Function(f As String) File.ReadAllLines(f).Where(Function(l) Not eight.Any(Function(n) l.StartsWith(n))).ToArray()
        UI.Run(Sub()
            Dim form = UI.MainWindow()
            ' Runs the model once so that GeoCO2(1) gives a baseline for the run after the save.
            form.Button1.PerformClick()
            Dim before = GeoCO2(1)
            UI.InDialog(Of GeoCarb_Constants)(form.UboutConstantsToolStripMenuItem, Sub(d)
                d.TextBox14.Text = "4"
                d.TextBox9.Text = "0.2"
                d.SaveInputFileToolStripMenuItem.PerformClick()
            End Sub)
            ' TextBox4 follows deltaT2X, and TextBox6 is twice it: 4 and 8 here, as 3 and 6 are
            ' elsewhere in these tests. TextBox5 stays 2.
            Assert.Equal({"4", "2", "8"}, {form.TextBox4.Text, form.TextBox5.Text, form.TextBox6.Text})
            Assert.Equal("4", Field(work, "deltaT2X", 5))
            Assert.Equal("0.2", Field(work, "GYM", 6))
            ' Every row other than the eight constants must still match the Library M12 copy after
            ' the save.
            Assert.Equal(others(Path.Combine(folder, "Library", "M12", "GEOCARB_input_summaries.csv")), others(work))
            form.Button1.PerformClick()
            ' Raising deltaT2X from 3 to 4 and the GYM two-sigma to 0.2 is expected to lower the
            ' first GeoCO2 value on the next run.
            Assert.True(GeoCO2(1) < before)
            UI.InDialog(Of GeoCarb_Constants)(form.UboutConstantsToolStripMenuItem, Sub(d)
                d.TextBox14.Text = ""
                d.SaveInputFileToolStripMenuItem.PerformClick()
            End Sub)
            ' An emptied deltaT2X box brings the main window back to 3 and 6.
            Assert.Equal({"3", "6"}, {form.TextBox4.Text, form.TextBox6.Text})
            form.Close()
        End Sub)
    End Sub

    <Fact>
    Sub SavingWhileTheFileIsHeldOpenSavesNothing()
        Dim work = Path.Combine(UI.DataFolder(), "GEOCARB_input_summaries.csv")
        Dim saved = File.ReadAllBytes(work)
        UI.Run(Sub()
            Dim form = UI.MainWindow()
            UI.InDialog(Of GeoCarb_Constants)(form.UboutConstantsToolStripMenuItem, Sub(d)
                d.TextBox14.Text = "4"
                ' FileShare.None keeps the working file locked for the whole save, so the save is
                ' expected to fail with an IOException.
                Using held As New FileStream(work, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                    Assert.ThrowsAny(Of IOException)(Sub() d.SaveInputFileToolStripMenuItem.PerformClick())
                End Using
            End Sub)
            ' The failed save must leave the file byte for byte as it was, and the main window
            ' must still show 3.
            Assert.Equal(saved, File.ReadAllBytes(work))
            Assert.Equal("3", form.TextBox4.Text)
            form.Close()
        End Sub)
    End Sub

    <Fact>
    Sub RestoreDefaultValuesPutsBackM12()
        Dim folder = UI.DataFolder()
        Dim work = Path.Combine(folder, "GEOCARB_input_summaries.csv")
        UI.Run(Sub()
            Dim form = UI.MainWindow()
            ' Latest is copied over the working file first, and TextBox4 is set to 5, so the
            ' restore has something to undo.
            File.Copy(Path.Combine(folder, "Library", "Latest", "GEOCARB_input_summaries.csv"), work, True)
            form.TextBox4.Text = "5"
            UI.InDialog(Of GeoCarb_Constants)(form.UboutConstantsToolStripMenuItem, Sub(d) d.RestoreToDefaultValuesToolStripMenuItem.PerformClick())
            Assert.Equal({"3", "2", "6"}, {form.TextBox4.Text, form.TextBox5.Text, form.TextBox6.Text})
            form.Close()
        End Sub)
        ' Checked after the window closes: the working file must now equal the Library M12 copy
        ' byte for byte.
        Assert.Equal(File.ReadAllBytes(Path.Combine(folder, "Library", "M12", "GEOCARB_input_summaries.csv")), File.ReadAllBytes(work))
    End Sub

    <Fact>
    Sub Button4RaisesEachValueByTenPercent()
        UI.Run(Sub()
            Dim form = UI.MainWindow()
            Dim shown As String = Nothing
            UI.InDialog(Of GeoCarb_Constants)(form.UboutConstantsToolStripMenuItem, Sub(d)
                d.Button4.PerformClick()
                shown = Boxes(d)
            End Sub)
            ' Each value rises by ten percent while every two-sigma box stays put: 0.09 becomes
            ' 0.099, 0.875 becomes 0.9625 and 3 becomes 3.3.
            Assert.Equal("0.099 0.02 5.5 2 0.00825 0.003 0.55 0.08 0.9625 0.1 0.44 0.15 3.3 0.8 2.2 0.4", shown)
            form.Close()
        End Sub)
    End Sub

    <Fact>
    Sub ErrorSettingChangesWhatTheErrorRunVaries()
        Dim work = Path.Combine(UI.DataFolder(), "GEOCARB_input_summaries_PLUS_MINUS_Errors.csv")
        UI.Run(Sub()
            Dim form = UI.MainWindow()
            Dim shown As String = Nothing
            Try
                UI.InDialog(Of SimpleErrors)(form.ErrorSettingToolStripMenuItem, Sub(d)
                    Dim ticks = d.Controls.OfType(Of CheckBox)()
                    shown = d.TextBox1.Text & " " & ticks.Count(Function(c) c.Checked)
                    d.TextBox1.Text = "10"
                    For Each c In ticks : c.Checked = False : Next
                    d.CheckBox9.Checked = True
                    d.ExitToolStripMenuItem.PerformClick()
                End Sub)
                ' The dialog opens with 4 in TextBox1 and fourteen boxes ticked.
                Assert.Equal("4 14", shown)
                form.Errors.Checked = True
                form.Button1.PerformClick()
                ' With TextBox1 at 10 and only CheckBox9 ticked, the error run writes ACT as 0.09
                ' raised by 10 percent, which is 0.099, compared to nine decimal places. deltaT2X
                ' and VNV keep 3 and 5.
                Assert.Equal(0.099, Val(Field(work, "ACT", 5)), 9)
                Assert.Equal({"3", "5"}, {Field(work, "deltaT2X", 5), Field(work, "VNV", 5)})
                Assert.True(Geo_Errpluss(1) > 0)
            Finally
                ' Puts back 4 and every tick so that later tests see the same settings.
                form.Errors.Checked = False
                UI.InDialog(Of SimpleErrors)(form.ErrorSettingToolStripMenuItem, Sub(d)
                    d.TextBox1.Text = "4"
                    For Each c In d.Controls.OfType(Of CheckBox)()
                        c.Checked = True
                    Next
                End Sub)
                form.Close()
            End Try
        End Sub)
    End Sub

    <Fact>
    Sub ConfigureSavesTheLauncherTheRunUses()
        Dim folder = UI.DataFolder()
        Dim launcher = Path.Combine(folder, "RShell_GEOCARB.bat")
        Dim original = File.ReadAllBytes(launcher)
        Dim lines = File.ReadAllLines(launcher)
        ' Removed first, so its presence at the end can only come from the run that used the
        ' edited launcher.
        File.Delete(Path.Combine(folder, "edited.txt"))
        Try
            UI.Run(Sub()
                Dim form = UI.MainWindow()
                Dim shown As String() = Nothing
                UI.InDialog(Of Configure)(form.ConfigureToolStripMenuItem, Sub(d)
                    shown = d.TextBox1.Lines
                    d.TextBox1.Text &= Environment.NewLine & "echo edited > edited.txt"
                    d.Button1.PerformClick()
                End Sub)
                Assert.Equal(lines, shown)
                form.Button1.PerformClick()
                UI.InDialog(Of Configure)(form.ConfigureToolStripMenuItem, Sub(d)
                    d.TextBox1.Text = ""
                    d.Button1.PerformClick()
                End Sub)
                Assert.Equal("", SystemFileText)
                form.Close()
            End Sub)
            Assert.True(File.Exists(Path.Combine(folder, "edited.txt")))
        Finally
            ' Puts the launcher's original bytes back whether or not the test passed.
            File.WriteAllBytes(launcher, original)
        End Try
    End Sub

End Class
