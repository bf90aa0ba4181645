Imports System.IO
Imports System.IO.Ports
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Settings"
    Public Function GetFileContents(ByVal FullPath As String) As String

        Dim strContents As String
        Dim objReader As StreamReader
        Dim i As Integer = -1

        objReader = File.OpenText(FullPath)

        ' Reads until ReadLine returns Nothing at end of file. Extra lines beyond the first 20 are
        ' still stored in settings(), but nothing below reads them.
        strContents = objReader.ReadLine()
        Do While strContents IsNot Nothing
            i = i + 1
            ReDim Preserve settings(i)
            settings(i) = strContents
            strContents = objReader.ReadLine()
        Loop
        objReader.Close()

        Dim uf1eng2 As String = settings(0)
        Dim uf1eng3() As String
        Dim charSeparators(0) As Char
        charSeparators(0) = ","
        uf1eng3 = uf1eng2.Split(charSeparators)

        ' Field 0 goes to the first box and field 1 to the second; the strings "0", "1" or "2"
        ' convert implicitly to CheckState.
        uf1eng.CheckState = uf1eng3(0)
        uf1rev.CheckState = uf1eng3(1)
        uf1l.Text = uf1eng3(2)
        uf1h.Text = uf1eng3(3)

        Dim xfgeng2 As String = settings(1)
        Dim xfgeng3() As String
        Dim charSeparators1(0) As Char
        charSeparators1(0) = ","
        xfgeng3 = xfgeng2.Split(charSeparators1)
        xfgeng.CheckState = xfgeng3(0)
        xfgrev.CheckState = xfgeng3(1)
        xfgl.Text = xfgeng3(2)
        xfgh.Text = xfgeng3(3)

        Dim xrgeng2 As String = settings(2)
        Dim xrgeng3() As String
        Dim charSeparators2(0) As Char
        charSeparators2(0) = ","
        xrgeng3 = xrgeng2.Split(charSeparators2)
        xrgeng.CheckState = xrgeng3(0)
        xrgrev.CheckState = xrgeng3(1)
        xrgl.Text = xrgeng3(2)
        xrgh.Text = xrgeng3(3)

        Dim lx4eng2 As String = settings(3)
        Dim lx4eng3() As String
        Dim charSeparators3(0) As Char
        charSeparators3(0) = ","
        lx4eng3 = lx4eng2.Split(charSeparators3)
        lx4eng.CheckState = lx4eng3(0)
        lx4rev.CheckState = lx4eng3(1)
        lx4l.Text = lx4eng3(2)
        lx4h.Text = lx4eng3(3)

        Dim lx6eng2 As String = settings(4)
        Dim lx6eng3() As String
        Dim charSeparators4(0) As Char
        charSeparators4(0) = ","
        lx6eng3 = lx6eng2.Split(charSeparators4)
        lx6eng.CheckState = lx6eng3(0)
        lx6rev.CheckState = lx6eng3(1)
        lx6l.Text = lx6eng3(2)
        lx6h.Text = lx6eng3(3)

        Dim rb4eng2 As String = settings(5)
        Dim rb4eng3() As String
        Dim charSeparators5(0) As Char
        charSeparators5(0) = ","
        rb4eng3 = rb4eng2.Split(charSeparators5)
        rb4eng.CheckState = rb4eng3(0)
        rb4rev.CheckState = rb4eng3(1)
        rb4l.Text = rb4eng3(2)
        rb4h.Text = rb4eng3(3)

        Dim fxoeng2 As String = settings(6)
        Dim fxoeng3() As String
        Dim charSeparators6(0) As Char
        charSeparators6(0) = ","
        fxoeng3 = fxoeng2.Split(charSeparators6)
        fxoeng.CheckState = fxoeng3(0)
        fxorev.CheckState = fxoeng3(1)
        fxol.Text = fxoeng3(2)
        fxoh.Text = fxoeng3(3)

        Dim xrteng2 As String = settings(7)
        Dim xrteng3() As String
        Dim charSeparators7(0) As Char
        charSeparators7(0) = ","
        xrteng3 = xrteng2.Split(charSeparators7)
        xrteng.CheckState = xrteng3(0)
        xrtrev.CheckState = xrteng3(1)
        xrtl.Text = xrteng3(2)
        xrth.Text = xrteng3(3)

        Dim raceng2 As String = settings(8)
        Dim raceng3() As String
        Dim charSeparators8(0) As Char
        charSeparators8(0) = ","
        raceng3 = raceng2.Split(charSeparators8)
        raceng.CheckState = raceng3(0)
        racrev.CheckState = raceng3(1)
        racl.Text = raceng3(2)
        rach.Text = raceng3(3)

        Dim fz5eng2 As String = settings(9)
        Dim fz5eng3() As String
        Dim charSeparators9(0) As Char
        charSeparators9(0) = ","
        fz5eng3 = fz5eng2.Split(charSeparators9)
        fz5eng.CheckState = fz5eng3(0)
        fz5rev.CheckState = fz5eng3(1)
        fz5l.Text = fz5eng3(2)
        fz5h.Text = fz5eng3(3)

        Dim ufreng2 As String = settings(10)
        Dim ufreng3() As String
        Dim charSeparators10(0) As Char
        charSeparators10(0) = ","
        ufreng3 = ufreng2.Split(charSeparators10)
        ufreng.CheckState = ufreng3(0)
        ufrrev.CheckState = ufreng3(1)
        ufrl.Text = ufreng3(2)
        ufrh.Text = ufreng3(3)

        Dim xfreng2 As String = settings(11)
        Dim xfreng3() As String
        Dim charSeparators11(0) As Char
        charSeparators11(0) = ","
        xfreng3 = xfreng2.Split(charSeparators11)
        xfreng.CheckState = xfreng3(0)
        xfrrev.CheckState = xfreng3(1)
        xfrl.Text = xfreng3(2)
        xfrh.Text = xfreng3(3)

        Dim fxreng2 As String = settings(12)
        Dim fxreng3() As String
        Dim charSeparators12(0) As Char
        charSeparators12(0) = ","
        fxreng3 = fxreng2.Split(charSeparators12)
        fxreng.CheckState = fxreng3(0)
        fxrrev.CheckState = fxreng3(1)
        fxrl.Text = fxreng3(2)
        fxrh.Text = fxreng3(3)

        Dim xrreng2 As String = settings(13)
        Dim xrreng3() As String
        Dim charSeparators13(0) As Char
        charSeparators13(0) = ","
        xrreng3 = xrreng2.Split(charSeparators13)
        xrreng.CheckState = xrreng3(0)
        xrrrev.CheckState = xrreng3(1)
        xrrl.Text = xrreng3(2)
        xrrh.Text = xrreng3(3)


        Dim fzreng2 As String = settings(14)
        Dim fzreng3() As String
        Dim charSeparators14(0) As Char
        charSeparators14(0) = ","
        fzreng3 = fzreng2.Split(charSeparators14)
        fzreng.CheckState = fzreng3(0)
        fzrrev.CheckState = fzreng3(1)
        fzrl.Text = fzreng3(2)
        fzrh.Text = fzreng3(3)

        Dim mrteng2 As String = settings(15)
        Dim mrteng3() As String
        Dim charSeparators15(0) As Char
        charSeparators15(0) = ","
        mrteng3 = mrteng2.Split(charSeparators15)
        mrteng.CheckState = mrteng3(0)
        mrtrev.CheckState = mrteng3(1)
        mrtl.Text = mrteng3(2)
        mrth.Text = mrteng3(3)

        Dim fbmeng2 As String = settings(16)
        Dim fbmeng3() As String
        Dim charSeparators16(0) As Char
        charSeparators16(0) = ","
        fbmeng3 = fbmeng2.Split(charSeparators16)
        fbmeng.CheckState = fbmeng3(0)
        fbmrev.CheckState = fbmeng3(1)
        fbml.Text = fbmeng3(2)
        fbmh.Text = fbmeng3(3)

        Dim foxeng2 As String = settings(17)
        Dim foxeng3() As String
        Dim charSeparators17(0) As Char
        charSeparators17(0) = ","
        foxeng3 = foxeng2.Split(charSeparators17)
        foxeng.CheckState = foxeng3(0)
        foxrev.CheckState = foxeng3(1)
        foxl.Text = foxeng3(2)
        foxh.Text = foxeng3(3)

        Dim fo8eng2 As String = settings(18)
        Dim fo8eng3() As String
        Dim charSeparators18(0) As Char
        charSeparators18(0) = ","
        fo8eng3 = fo8eng2.Split(charSeparators18)
        fo8eng.CheckState = fo8eng3(0)
        fo8rev.CheckState = fo8eng3(1)
        fo8l.Text = fo8eng3(2)
        fo8h.Text = fo8eng3(3)

        Dim DelayText As String = settings(19)
        Dim DelayText2() As String
        Dim charSeparators19(0) As Char
        charSeparators19(0) = ","
        DelayText2 = DelayText.Split(charSeparators19)
        ' TrackBar.Value throws if the saved number is outside the trackbar's Minimum to Maximum
        ' range.
        TrackBar1.Value = DelayText2(0)
        ' Refreshes the label here because the label text depends on the value set just above.
        Label9.Text = TrackBar1.Value & " Milliseconds"
        ' SelectedIndex throws for an index past the item count; -1 clears the selection.
        ComboBox1.SelectedIndex = DelayText2(1)
        ComboBox2.SelectedIndex = DelayText2(2)
        ' ComboBox2.Text reflects the item chosen by the index just set. Any text outside A to Z
        ' leaves key unchanged from its previous value.
        Select Case ComboBox2.Text
            Case "A"       'A-Z
                key = Keys.A
            Case "B"
                key = Keys.B
            Case "C"
                key = Keys.C
            Case "D"
                key = Keys.D
            Case "E"
                key = Keys.E
            Case "F"
                key = Keys.F
            Case "G"
                key = Keys.G
            Case "H"
                key = Keys.H
            Case "I"
                key = Keys.I
            Case "J"
                key = Keys.J
            Case "K"
                key = Keys.K
            Case "L"
                key = Keys.L
            Case "M"
                key = Keys.M
            Case "N"
                key = Keys.N
            Case "O"
                key = Keys.O
            Case "P"
                key = Keys.P
            Case "Q"
                key = Keys.Q
            Case "R"
                key = Keys.R
            Case "S"
                key = Keys.S
            Case "T"
                key = Keys.T
            Case "U"
                key = Keys.U
            Case "V"
                key = Keys.V
            Case "W"
                key = Keys.W
            Case "X"
                key = Keys.X
            Case "Y"
                key = Keys.Y
            Case "Z"
                key = Keys.Z
        End Select
        TextBox1.Text = DelayText2(3)
        ComboBox3.SelectedIndex = DelayText2(4)
        ' activkey holds the Keys member name and activkey1 holds the value. PageUp is stored as
        ' "PageUp" and Keys.Prior, which are the same key, and PageDown is stored as "Next". An
        ' unmatched text leaves both unchanged.
        Select Case ComboBox3.Text
            Case "Num Lock"
                activkey = "NumLock"
                activkey1 = Keys.NumLock
            Case "Caps Lock"
                activkey = "Capital"
                activkey1 = Keys.Capital
            Case "Scroll Lock"
                activkey = "Scroll"
                activkey1 = Keys.Scroll

            Case "Home"
                activkey = "Home"
                activkey1 = Keys.Home

            Case "PageUp"
                activkey = "PageUp"
                activkey1 = Keys.Prior

            Case "PageDown"
                activkey = "Next"
                activkey1 = Keys.Next

            Case "End"
                activkey = "End"
                activkey1 = Keys.End

            Case "A"
                activkey = "A"
                activkey1 = Keys.A
            Case "B"
                activkey = "B"
                activkey1 = Keys.B

            Case "C"
                activkey = "C"
                activkey1 = Keys.C

            Case "D"
                activkey = "D"
                activkey1 = Keys.D

            Case "E"
                activkey = "E"
                activkey1 = Keys.E

            Case "F"
                activkey = "F"
                activkey1 = Keys.F

            Case "G"
                activkey = "G"
                activkey1 = Keys.G

            Case "H"
                activkey = "H"
                activkey1 = Keys.H

            Case "I"
                activkey = "I"
                activkey1 = Keys.I

            Case "J"
                activkey = "J"
                activkey1 = Keys.J

            Case "K"
                activkey = "K"
                activkey1 = Keys.K

            Case "L"
                activkey = "L"
                activkey1 = Keys.L

            Case "M"
                activkey = "M"
                activkey1 = Keys.M

            Case "N"
                activkey = "N"
                activkey1 = Keys.N

            Case "O"
                activkey = "O"
                activkey1 = Keys.O

            Case "P"
                activkey = "P"
                activkey1 = Keys.P

            Case "Q"
                activkey = "Q"
                activkey1 = Keys.Q

            Case "R"
                activkey = "R"
                activkey1 = Keys.R

            Case "S"
                activkey = "S"
                activkey1 = Keys.S

            Case "T"
                activkey = "T"
                activkey1 = Keys.T

            Case "U"
                activkey = "U"
                activkey1 = Keys.U

            Case "V"
                activkey = "V"
                activkey1 = Keys.V

            Case "W"
                activkey = "W"
                activkey1 = Keys.W

            Case "X"
                activkey = "X"
                activkey1 = Keys.X

            Case "Y"
                activkey = "Y"
                activkey1 = Keys.Y

            Case "Z"
                activkey = "Z"
                activkey1 = Keys.Z

        End Select
        ' The function is declared As String, so True is returned as the text "True". It returns
        ' only after every field has loaded, and any failure throws.
        Return True
    End Function
    ''' <summary>
    ''' Writes the same 20-line layout that GetFileContents reads, so a line added, removed or
    ''' reordered here must change the matching settings(n) block there. The constructor creates or
    ''' overwrites the file. Failures throw rather than return False.
    ''' </summary>
    Public Function SaveTextToFile(ByVal FullPath As String) As Boolean
        Dim objWriter As New System.IO.StreamWriter(FullPath)
        With objWriter
            ' Concatenating CheckState writes its number (0 unchecked, 1 checked, 2
            ' indeterminate), and loading converts that number back. A car with the first box on,
            ' the second off and bounds 6000 and 7500 is saved as "1,0,6000,7500". The bound texts
            ' must not contain commas, because loading splits on them.
            .WriteLine(uf1eng.CheckState & "," & uf1rev.CheckState & "," & uf1l.Text & "," & uf1h.Text)
            .WriteLine(xfgeng.CheckState & "," & xfgrev.CheckState & "," & xfgl.Text & "," & xfgh.Text)
            .WriteLine(xrgeng.CheckState & "," & xrgrev.CheckState & "," & xrgl.Text & "," & xrgh.Text)
            .WriteLine(lx4eng.CheckState & "," & lx4rev.CheckState & "," & lx4l.Text & "," & lx4h.Text)
            .WriteLine(lx6eng.CheckState & "," & lx6rev.CheckState & "," & lx6l.Text & "," & lx6h.Text)
            .WriteLine(rb4eng.CheckState & "," & rb4rev.CheckState & "," & rb4l.Text & "," & rb4h.Text)
            .WriteLine(fxoeng.CheckState & "," & fxorev.CheckState & "," & fxol.Text & "," & fxoh.Text)
            .WriteLine(xrteng.CheckState & "," & xrtrev.CheckState & "," & xrtl.Text & "," & xrth.Text)
            .WriteLine(raceng.CheckState & "," & racrev.CheckState & "," & racl.Text & "," & rach.Text)
            .WriteLine(fz5eng.CheckState & "," & fz5rev.CheckState & "," & fz5l.Text & "," & fz5h.Text)
            .WriteLine(ufreng.CheckState & "," & ufrrev.CheckState & "," & ufrl.Text & "," & ufrh.Text)
            .WriteLine(xfreng.CheckState & "," & xfrrev.CheckState & "," & xfrl.Text & "," & xfrh.Text)
            .WriteLine(fxreng.CheckState & "," & fxrrev.CheckState & "," & fxrl.Text & "," & fxrh.Text)
            .WriteLine(xrreng.CheckState & "," & xrrrev.CheckState & "," & xrrl.Text & "," & xrrh.Text)
            .WriteLine(fzreng.CheckState & "," & fzrrev.CheckState & "," & fzrl.Text & "," & fzrh.Text)
            .WriteLine(mrteng.CheckState & "," & mrtrev.CheckState & "," & mrtl.Text & "," & mrth.Text)
            .WriteLine(fbmeng.CheckState & "," & fbmrev.CheckState & "," & fbml.Text & "," & fbmh.Text)
            .WriteLine(foxeng.CheckState & "," & foxrev.CheckState & "," & foxl.Text & "," & foxh.Text)
            .WriteLine(fo8eng.CheckState & "," & fo8rev.CheckState & "," & fo8l.Text & "," & fo8h.Text)
            ' Saves indexes, not item texts, so reordering the items of ComboBox1, ComboBox2 or
            ' ComboBox3 changes which key a saved file selects. A comma in TextBox1.Text would
            ' shift the fields that follow it.
            .WriteLine(TrackBar1.Value & "," & ComboBox1.SelectedIndex & "," & ComboBox2.SelectedIndex & "," & TextBox1.Text & "," & ComboBox3.SelectedIndex)
            .Close()
        End With
        ' Reached only after Close has flushed all 20 lines.
        Return True
    End Function
#End Region
    ''' <summary>
    ''' Toggles the form between the full settings panel and a collapsed strip. sopen is True while
    ''' the form is expanded.
    ''' </summary>
    Private Sub Button1_Click() Handles Button1.Click
        If sopen = False Then
            sopen = True
            Me.Height = 730
        Else
            sopen = False
            Me.Height = 85
        End If
    End Sub

    ''' <summary>
    ''' The delay is Timer5's interval, which update_high_revs reads back for the key hold.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles TrackBar1.Scroll
        Label9.Text = TrackBar1.Value & " Milliseconds"
        Timer5.Interval = TrackBar1.Value
    End Sub
End Class
