' Watches a per-vehicle value on each Timer4 tick and, when that value falls inside a narrow
' window for the current vehicle, injects a short burst of synthetic keystrokes into whichever
' window has input focus. Timer4_Tick drives update_low_revs, which reads three pieces of form
' state in order. veh selects a branch, that vehicle's checkbox gates it, and newvalue is tested
' against the branch's exclusive range. Every matching branch sends the same sequence: key tapped,
' Backspace tapped, a pause, then both again. StrToByteArray is a separate shared helper that
' turns a string into ASCII bytes.
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Virtual key sent twice per burst; as a Keys field it holds Keys.None (0) until assigned, and
    ''' its value is passed as the key-code argument of every keybd_event call that is not
    ''' Backspace.
    ''' </summary>
    Dim key As Keys

    ''' <summary>
    ''' Runs once per tick and either does nothing or fires exactly one burst; it changes no state,
    ''' so while newvalue stays inside the window a burst fires again on every tick. The nested
    ''' If/Else chain stops at the first vehicle code that matches. A matching vehicle whose
    ''' checkbox is cleared therefore does nothing rather than falling through to later codes. A
    ''' code not listed, or veh Nothing (which VB compares as an empty string), matches no branch.
    ''' </summary>
    Private Sub update_low_revs()
        ' Any exception inside the chain is caught and discarded. A failure mid-burst, for example
        ' after a key-down but before its key-up, ends the method silently, and the keys already
        ' sent stay sent.
        Try
            ' Codes are compared with VB's default string comparison, so the exact text of veh
            ' decides the branch.
            If veh = "UF1" Then
             If uf1eng.Checked Then
              ' Both bounds are exclusive: newvalue 900 fires, while 850 and 980 do not. The same
              ' 850..980 window is used by UF1, XFG, XRG, LX4, LX6, RB4, FXO, XRT, RAC, FZ5 and
              ' MRT.
              If (newvalue > 850) And (newvalue < 980) Then
               ' Flag &H1 is the Win32 extended-key flag without the key-up bit, so this call is a
               ' key press; the scan-code argument is 0.
               keybd_event(key, 0, &H1, 0&)
               ' Keeps the key down for 30 ms, so the target sees a press of measurable length;
               ' the sleep blocks the calling thread.
               Thread.Sleep(30)
               ' &H2 is the key-up flag and ends the press started above; it is sent without the
               ' extended-key bit.
               keybd_event(key, 0, &H2, 0&)
               ' Backspace goes down and up back to back with no pause between its two events.
               keybd_event(Keys.Back, 0, &H1, 0&)
               keybd_event(Keys.Back, 0, &H2, 0&)
               ' 25 ms gap between the first tap pair and the second. The burst sleeps 85 ms in
               ' total (30 + 25 + 30), and the tick handler does not return until it ends.
               Thread.Sleep(25)
               ' Second, identical round, so each firing delivers key twice and Backspace twice,
               ' in alternating order.
               keybd_event(key, 0, &H1, 0&)
               Thread.Sleep(30)
               keybd_event(key, 0, &H2, 0&)
               keybd_event(Keys.Back, 0, &H1, 0&)
               keybd_event(Keys.Back, 0, &H2, 0&)
              End If
             End If
            Else
             ' Each following branch repeats the sequence above exactly; only the vehicle code,
             ' its checkbox and the newvalue window differ.
             If veh = "XFG" Then
              If xfgeng.Checked Then
               If (newvalue > 850) And (newvalue < 980) Then
                keybd_event(key, 0, &H1, 0&)
                Thread.Sleep(30)
                keybd_event(key, 0, &H2, 0&)
                keybd_event(Keys.Back, 0, &H1, 0&)
                keybd_event(Keys.Back, 0, &H2, 0&)
                Thread.Sleep(25)
                keybd_event(key, 0, &H1, 0&)
                Thread.Sleep(30)
                keybd_event(key, 0, &H2, 0&)
                keybd_event(Keys.Back, 0, &H1, 0&)
                keybd_event(Keys.Back, 0, &H2, 0&)
               End If
              End If
             Else
              If veh = "XRG" Then
               If xrgeng.Checked Then
                If (newvalue > 850) And (newvalue < 980) Then
                 keybd_event(key, 0, &H1, 0&)
                 Thread.Sleep(30)
                 keybd_event(key, 0, &H2, 0&)
                 keybd_event(Keys.Back, 0, &H1, 0&)
                 keybd_event(Keys.Back, 0, &H2, 0&)
                 Thread.Sleep(25)
                 keybd_event(key, 0, &H1, 0&)
                 Thread.Sleep(30)
                 keybd_event(key, 0, &H2, 0&)
                 keybd_event(Keys.Back, 0, &H1, 0&)
                 keybd_event(Keys.Back, 0, &H2, 0&)
                End If
               End If
              Else
               If veh = "LX4" Then
                If lx4eng.Checked Then
                 If (newvalue > 850) And (newvalue < 980) Then
                  keybd_event(key, 0, &H1, 0&)
                  Thread.Sleep(30)
                  keybd_event(key, 0, &H2, 0&)
                  keybd_event(Keys.Back, 0, &H1, 0&)
                  keybd_event(Keys.Back, 0, &H2, 0&)
                  Thread.Sleep(25)
                  keybd_event(key, 0, &H1, 0&)
                  Thread.Sleep(30)
                  keybd_event(key, 0, &H2, 0&)
                  keybd_event(Keys.Back, 0, &H1, 0&)
                  keybd_event(Keys.Back, 0, &H2, 0&)
                 End If
                End If
               Else
                If veh = "LX6" Then
                 If lx6eng.Checked Then
                  If (newvalue > 850) And (newvalue < 980) Then
                   keybd_event(key, 0, &H1, 0&)
                   Thread.Sleep(30)
                   keybd_event(key, 0, &H2, 0&)
                   keybd_event(Keys.Back, 0, &H1, 0&)
                   keybd_event(Keys.Back, 0, &H2, 0&)
                   Thread.Sleep(25)
                   keybd_event(key, 0, &H1, 0&)
                   Thread.Sleep(30)
                   keybd_event(key, 0, &H2, 0&)
                   keybd_event(Keys.Back, 0, &H1, 0&)
                   keybd_event(Keys.Back, 0, &H2, 0&)
                  End If
                 End If
                Else
                 If veh = "RB4" Then
                  If rb4eng.Checked Then
                   If (newvalue > 850) And (newvalue < 980) Then
                    keybd_event(key, 0, &H1, 0&)
                    Thread.Sleep(30)
                    keybd_event(key, 0, &H2, 0&)
                    keybd_event(Keys.Back, 0, &H1, 0&)
                    keybd_event(Keys.Back, 0, &H2, 0&)
                    Thread.Sleep(25)
                    keybd_event(key, 0, &H1, 0&)
                    Thread.Sleep(30)
                    keybd_event(key, 0, &H2, 0&)
                    keybd_event(Keys.Back, 0, &H1, 0&)
                    keybd_event(Keys.Back, 0, &H2, 0&)
                   End If
                  End If
                 Else
                  If veh = "FXO" Then
                   If fxoeng.Checked Then
                    If (newvalue > 850) And (newvalue < 980) Then
                     keybd_event(key, 0, &H1, 0&)
                     Thread.Sleep(30)
                     keybd_event(key, 0, &H2, 0&)
                     keybd_event(Keys.Back, 0, &H1, 0&)
                     keybd_event(Keys.Back, 0, &H2, 0&)
                     Thread.Sleep(25)
                     keybd_event(key, 0, &H1, 0&)
                     Thread.Sleep(30)
                     keybd_event(key, 0, &H2, 0&)
                     keybd_event(Keys.Back, 0, &H1, 0&)
                     keybd_event(Keys.Back, 0, &H2, 0&)
                    End If
                   End If
                  Else
                   If veh = "XRT" Then
                    If xrteng.Checked Then
                     If (newvalue > 850) And (newvalue < 980) Then
                      keybd_event(key, 0, &H1, 0&)
                      Thread.Sleep(30)
                      keybd_event(key, 0, &H2, 0&)
                      keybd_event(Keys.Back, 0, &H1, 0&)
                      keybd_event(Keys.Back, 0, &H2, 0&)
                      Thread.Sleep(25)
                      keybd_event(key, 0, &H1, 0&)
                      Thread.Sleep(30)
                      keybd_event(key, 0, &H2, 0&)
                      keybd_event(Keys.Back, 0, &H1, 0&)
                      keybd_event(Keys.Back, 0, &H2, 0&)
                     End If
                    End If
                   Else
                    If veh = "RAC" Then
                     If raceng.Checked Then
                      If (newvalue > 850) And (newvalue < 980) Then
                       keybd_event(key, 0, &H1, 0&)
                       Thread.Sleep(30)
                       keybd_event(key, 0, &H2, 0&)
                       keybd_event(Keys.Back, 0, &H1, 0&)
                       keybd_event(Keys.Back, 0, &H2, 0&)
                       Thread.Sleep(25)
                       keybd_event(key, 0, &H1, 0&)
                       Thread.Sleep(30)
                       keybd_event(key, 0, &H2, 0&)
                       keybd_event(Keys.Back, 0, &H1, 0&)
                       keybd_event(Keys.Back, 0, &H2, 0&)
                      End If
                     End If
                    Else
                     If veh = "FZ5" Then
                      If fz5eng.Checked Then
                       If (newvalue > 850) And (newvalue < 980) Then
                        keybd_event(key, 0, &H1, 0&)
                        Thread.Sleep(30)
                        keybd_event(key, 0, &H2, 0&)
                        keybd_event(Keys.Back, 0, &H1, 0&)
                        keybd_event(Keys.Back, 0, &H2, 0&)
                        Thread.Sleep(25)
                        keybd_event(key, 0, &H1, 0&)
                        Thread.Sleep(30)
                        keybd_event(key, 0, &H2, 0&)
                        keybd_event(Keys.Back, 0, &H1, 0&)
                        keybd_event(Keys.Back, 0, &H2, 0&)
                       End If
                      End If
                     Else
                      If veh = "UFR" Then
                       If ufreng.Checked Then
                        ' Higher, wider window for UFR: 1201 through 1449 fires. For example, 1300
                        ' fires and 1450 does not.
                        If (newvalue > 1200) And (newvalue < 1450) Then
                         keybd_event(key, 0, &H1, 0&)
                         Thread.Sleep(30)
                         keybd_event(key, 0, &H2, 0&)
                         keybd_event(Keys.Back, 0, &H1, 0&)
                         keybd_event(Keys.Back, 0, &H2, 0&)
                         Thread.Sleep(25)
                         keybd_event(key, 0, &H1, 0&)
                         Thread.Sleep(30)
                         keybd_event(key, 0, &H2, 0&)
                         keybd_event(Keys.Back, 0, &H1, 0&)
                         keybd_event(Keys.Back, 0, &H2, 0&)
                        End If
                       End If
                      Else
                       If veh = "XFR" Then
                        If xfreng.Checked Then
                         ' XFR shares the 1200 lower bound but its top accepted value is 1439;
                         ' 1440 itself is excluded.
                         If (newvalue > 1200) And (newvalue < 1440) Then
                          keybd_event(key, 0, &H1, 0&)
                          Thread.Sleep(30)
                          keybd_event(key, 0, &H2, 0&)
                          keybd_event(Keys.Back, 0, &H1, 0&)
                          keybd_event(Keys.Back, 0, &H2, 0&)
                          Thread.Sleep(25)
                          keybd_event(key, 0, &H1, 0&)
                          Thread.Sleep(30)
                          keybd_event(key, 0, &H2, 0&)
                          keybd_event(Keys.Back, 0, &H1, 0&)
                          keybd_event(Keys.Back, 0, &H2, 0&)
                         End If
                        End If
                       Else
                        If veh = "FXR" Then
                         If fxreng.Checked Then
                          ' FXR accepts 1201 through 1419, and XRR below uses the same window.
                          If (newvalue > 1200) And (newvalue < 1420) Then
                           keybd_event(key, 0, &H1, 0&)
                           Thread.Sleep(30)
                           keybd_event(key, 0, &H2, 0&)
                           keybd_event(Keys.Back, 0, &H1, 0&)
                           keybd_event(Keys.Back, 0, &H2, 0&)
                           Thread.Sleep(25)
                           keybd_event(key, 0, &H1, 0&)
                           Thread.Sleep(30)
                           keybd_event(key, 0, &H2, 0&)
                           keybd_event(Keys.Back, 0, &H1, 0&)
                           keybd_event(Keys.Back, 0, &H2, 0&)
                          End If
                         End If
                        Else
                         If veh = "XRR" Then
                          If xrreng.Checked Then
                           If (newvalue > 1200) And (newvalue < 1420) Then
                            keybd_event(key, 0, &H1, 0&)
                            Thread.Sleep(30)
                            keybd_event(key, 0, &H2, 0&)
                            keybd_event(Keys.Back, 0, &H1, 0&)
                            keybd_event(Keys.Back, 0, &H2, 0&)
                            Thread.Sleep(25)
                            keybd_event(key, 0, &H1, 0&)
                            Thread.Sleep(30)
                            keybd_event(key, 0, &H2, 0&)
                            keybd_event(Keys.Back, 0, &H1, 0&)
                            keybd_event(Keys.Back, 0, &H2, 0&)
                           End If
                          End If
                         Else
                          If veh = "FZR" Then
                           If fzreng.Checked Then
                            ' FZR uses the same window as XFR, 1201 through 1439.
                            If (newvalue > 1200) And (newvalue < 1440) Then
                             keybd_event(key, 0, &H1, 0&)
                             Thread.Sleep(30)
                             keybd_event(key, 0, &H2, 0&)
                             keybd_event(Keys.Back, 0, &H1, 0&)
                             keybd_event(Keys.Back, 0, &H2, 0&)
                             Thread.Sleep(25)
                             keybd_event(key, 0, &H1, 0&)
                             Thread.Sleep(30)
                             keybd_event(key, 0, &H2, 0&)
                             keybd_event(Keys.Back, 0, &H1, 0&)
                             keybd_event(Keys.Back, 0, &H2, 0&)
                            End If
                           End If
                          Else
                           If veh = "MRT" Then
                            If mrteng.Checked Then
                             ' MRT uses the low 850..980 window shared by the first ten codes,
                             ' even though it sits after the higher-window branches in the chain.
                             If (newvalue > 850) And (newvalue < 980) Then
                              keybd_event(key, 0, &H1, 0&)
                              Thread.Sleep(30)
                              keybd_event(key, 0, &H2, 0&)
                              keybd_event(Keys.Back, 0, &H1, 0&)
                              keybd_event(Keys.Back, 0, &H2, 0&)
                              Thread.Sleep(25)
                              keybd_event(key, 0, &H1, 0&)
                              Thread.Sleep(30)
                              keybd_event(key, 0, &H2, 0&)
                              keybd_event(Keys.Back, 0, &H1, 0&)
                              keybd_event(Keys.Back, 0, &H2, 0&)
                             End If
                            End If
                           Else
                            If veh = "FBM" Then
                             If fbmeng.Checked Then
                              ' Highest windows: FBM accepts 1601 through 1899, while FOX and FO8
                              ' below keep the 1600 floor and lower the top to 1889 and 1869.
                              If (newvalue > 1600) And (newvalue < 1900) Then
                               keybd_event(key, 0, &H1, 0&)
                               Thread.Sleep(30)
                               keybd_event(key, 0, &H2, 0&)
                               keybd_event(Keys.Back, 0, &H1, 0&)
                               keybd_event(Keys.Back, 0, &H2, 0&)
                               Thread.Sleep(25)
                               keybd_event(key, 0, &H1, 0&)
                               Thread.Sleep(30)
                               keybd_event(key, 0, &H2, 0&)
                               keybd_event(Keys.Back, 0, &H1, 0&)
                               keybd_event(Keys.Back, 0, &H2, 0&)
                              End If
                             End If
                            Else
                             If veh = "FOX" Then
                              If foxeng.Checked Then
                               If (newvalue > 1600) And (newvalue < 1890) Then
                                keybd_event(key, 0, &H1, 0&)
                                Thread.Sleep(30)
                                keybd_event(key, 0, &H2, 0&)
                                keybd_event(Keys.Back, 0, &H1, 0&)
                                keybd_event(Keys.Back, 0, &H2, 0&)
                                Thread.Sleep(25)
                                keybd_event(key, 0, &H1, 0&)
                                Thread.Sleep(30)
                                keybd_event(key, 0, &H2, 0&)
                                keybd_event(Keys.Back, 0, &H1, 0&)
                                keybd_event(Keys.Back, 0, &H2, 0&)
                               End If
                              End If
                             Else
                              ' Last code in the chain. If veh matches none of the listed codes,
                              ' control passes through the closing End Ifs and no keystrokes are
                              ' sent.
                              If veh = "FO8" Then
                               If fo8eng.Checked Then
                                If (newvalue > 1600) And (newvalue < 1870) Then
                                 keybd_event(key, 0, &H1, 0&)
                                 Thread.Sleep(30)
                                 keybd_event(key, 0, &H2, 0&)
                                 keybd_event(Keys.Back, 0, &H1, 0&)
                                 keybd_event(Keys.Back, 0, &H2, 0&)
                                 Thread.Sleep(25)
                                 keybd_event(key, 0, &H1, 0&)
                                 Thread.Sleep(30)
                                 keybd_event(key, 0, &H2, 0&)
                                 keybd_event(Keys.Back, 0, &H1, 0&)
                                 keybd_event(Keys.Back, 0, &H2, 0&)
                                End If
                               End If
                              End If
                             End If
                            End If
                           End If
                          End If
                         End If
                        End If
                       End If
                      End If
                     End If
                    End If
                   End If
                  End If
                 End If
                End If
               End If
              End If
             End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each Timer4 tick re-evaluates the current readings. The tick interval therefore sets how
    ''' often a burst can repeat while newvalue stays inside a window.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick

        update_low_revs()

    End Sub

    ''' <summary>
    ''' Shared, so it needs no form instance and touches no form state. ASCIIEncoding maps each
    ''' character to one byte, so "AB" gives {65, 66}, and any character above 127 becomes 63 ('?').
    ''' An empty string yields an empty array, and Nothing makes GetBytes throw
    ''' ArgumentNullException.
    ''' </summary>
    Public Shared Function StrToByteArray(ByVal str As String) As Byte()
        Dim encoding As New System.Text.ASCIIEncoding()
        Return encoding.GetBytes(str)
    End Function

End Class
