''' <summary>
''' The program that ClosingTest starts itself, since closing Form1 ends the process: it runs Form1
''' as RevLimiter does, changes a box and closes the window two seconds after it is shown.
''' </summary>
Module Program
    Sub Main()
        Dim form As New Form1
        Dim closer As New Timer With {.Interval = 2000}
        AddHandler closer.Tick, Sub() form.Close()
        AddHandler form.Shown, Sub()
                                   form.uf1h.Text = "7123"
                                   closer.Start()
                               End Sub
        Application.Run(form)
    End Sub
End Module
