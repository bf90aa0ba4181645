Imports System.IO

''' <summary>The main window: its start with and without settings.ini, Button1 and the delay slider.</summary>
Public Class FormTests
    <Fact>
    Public Sub StartWithoutSettingsLoadsAndWritesTheDefaults()
        ' Deleting settings.ini sends start-up down the default path, which shows one message and
        ' writes a new file.
        File.Delete(SettingsPath)
        WithForm(
            Sub(form)
                Assert.Equal({"Settings Not Found, Loading Default"}, Messages)
                Assert.Equal({"6700", "7000", "13000", "I", "Home", "170 Milliseconds", "35555"},
                             {form.uf1l.Text, form.uf1h.Text, form.mrth.Text, form.ComboBox2.Text, form.ComboBox3.Text, form.Label9.Text, form.TextBox1.Text})
                Assert.Equal(170, form.Timer5.Interval)
                Dim lines = File.ReadAllLines(SettingsPath)
                Assert.Equal(20, lines.Length)
                ' In the default last line, ComboBox2 index 8 is I (A is 0) and ComboBox3 index 3
                ' is Home, matching the texts checked above.
                Assert.Equal({"0,0,6700,7000", "170,3,8,35555,3"}, {lines(0), lines(19)})
            End Sub)
    End Sub

    <Fact>
    Public Sub StartRestoresEverySettingAndIgnoresLinesPastTwenty()
        ' Car i gets alternating boxes and bounds offset by i, so UF1 becomes 0,1,6000,8000 and
        ' XFG becomes 1,0,6001,8001.
        Dim changes = Cars.Select(Function(car, i) car & "=" & (i Mod 2) & "," & ((i + 1) Mod 2) & "," & (6000 + i) & "," & (8000 + i)).ToList()
        ' Last is not a car, so WriteSettings puts this at index 19, the delay line; ComboBox2
        ' index 25 is Z and ComboBox3 index 6 is End.
        changes.Add("Last=250,2,25,PORT,6")
        Dim port = WriteSettings(changes.ToArray())
        ' The twenty-first line is read into settings() but never applied, so no message box
        ' should appear.
        File.AppendAllText(SettingsPath, "a line of a later version" & vbLf)
        WithForm(
            Sub(form)
                Assert.Empty(Messages)
                For i = 0 To Cars.Length - 1
                    Dim name = Cars(i).ToLower()
                    ' Single throws unless exactly one control anywhere on the form has the name.
                    Dim box = Function(suffix As String) form.Controls.Find(suffix, True).Single()
                    Assert.Equal(i Mod 2 = 1, CType(box(name & "eng"), CheckBox).Checked)
                    Assert.Equal(i Mod 2 = 0, CType(box(name & "rev"), CheckBox).Checked)
                    Assert.Equal({(6000 + i).ToString(), (8000 + i).ToString()}, {box(name & "l").Text, box(name & "h").Text})
                Next
                Assert.Equal({"250 Milliseconds", "Z", port.ToString(), "End"}, {form.Label9.Text, form.ComboBox2.Text, form.TextBox1.Text, form.ComboBox3.Text})
                Assert.Equal({250, 2}, {form.Timer5.Interval, form.ComboBox1.SelectedIndex})
                Assert.Equal({Keys.Z, Keys.End}, {Field(form, "key"), Field(form, "activkey1")})
            End Sub)
    End Sub

    <Fact>
    Public Sub Button1CollapsesTheWindowToItsTopStripAndExpandsIt()
        WriteSettings()
        WithForm(
            Sub(form)
                ' The form opens expanded at 730, and each click flips sopen.
                Assert.Equal(730, form.Height)
                form.Button1.PerformClick()
                Assert.Equal(85, form.Height)
                form.Button1.PerformClick()
                Assert.Equal(730, form.Height)
            End Sub)
    End Sub

    <Fact>
    Public Sub MovingTheDelaySliderShowsItAndPutsItInForce()
        WriteSettings()
        WithForm(
            Sub(form)
                form.TrackBar1.Value = 320
                ' Setting Value does not raise Scroll, so the protected OnScroll is invoked to run
                ' TrackBar1_Scroll.
                GetType(TrackBar).GetMethod("OnScroll", Hidden).Invoke(form.TrackBar1, {EventArgs.Empty})
                Assert.Equal("320 Milliseconds", form.Label9.Text)
                Assert.Equal(320, form.Timer5.Interval)
            End Sub)
    End Sub
End Class
