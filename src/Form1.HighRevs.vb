' Watches the reading in newvalue and, for the vehicle code in veh, taps a key when the reading
' reaches that vehicle's high setting and taps it again when it falls to the low setting.
' Timer5_Tick calls update_high_revs, which works out a key hold time from the timer interval and
' runs the one branch whose code equals veh. is_bouncing is a two-state latch shared by every
' branch, so each threshold fires once per crossing. high_rev_ready is cleared when a pass starts
' and set again only when the pass ends without an exception.
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' False while update_high_revs is running and after any pass that threw; True once a pass
    ''' reaches its end, whether or not a tap was sent.
    ''' </summary>
    Private high_rev_ready As Boolean
    ''' <summary>
    ''' Latch of 0 or 1: at 0 the next tap waits for the high setting, at 1 it waits for the low
    ''' setting. It is one field for all vehicles, so if veh changes while it is 1, the new
    ''' vehicle's first tap is its low one.
    ''' </summary>
    Private is_bouncing As Integer
    ''' <summary>
    ''' Milliseconds each synthesized key is held down; it stays at 0 until update_high_revs finds
    ''' Timer5 enabled.
    ''' </summary>
    Private bouncetimer As System.Int32
    ''' <summary>
    ''' Win32 call that injects a keystroke into the system input stream. Each tap below is a pair
    ''' of calls on the same key, and the second call passes the key-up flag (2), so the key is
    ''' released after the pause.
    ''' </summary>
    Private Declare Sub keybd_event Lib "user32" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)

    ''' <summary>
    ''' Called once per Timer5 tick. At most one vehicle branch runs per call. Within it the high
    ''' check comes before the low check, so the latch value written by the first is seen by the
    ''' second in the same pass.
    ''' </summary>
    Private Sub update_high_revs()

        Try

            ' A quarter of the interval. / is floating-point division and the result is rounded
            ' into the Int32, so an interval of 100 gives 25, 30 gives 7.5 which rounds to 8, and
            ' 10 gives 2.5 which rounds to 2. While Timer5 is disabled the previous value is kept.
            If Timer5.Enabled = True Then
                bouncetimer = (Timer5.Interval / 2) / 2
            End If

            ' Cleared before any tap is sent, so the flag stays False for the whole time a key may
            ' be held down during this call.
            high_rev_ready = False

            If veh = "UF1" Then
                If uf1rev.Checked = True Then
                    ' Worked case, with uf1h at 7000 and uf1l at 6500. A reading of 7100 while
                    ' is_bouncing is 0 sends a tap and sets the latch to 1. Readings such as 6800
                    ' on later ticks match neither check. A reading of 6400 sends the second tap
                    ' and resets the latch to 0.
                    If newvalue >= uf1h.Text And is_bouncing = 0 Then
                        ' Key press; key is the same code for both the high and the low tap.
                        keybd_event(key, 0, 1, 0)
                        ' Blocks the calling thread for bouncetimer milliseconds with the key held
                        ' down; since both checks can fire, one call can include two such pauses.
                        Thread.Sleep(bouncetimer)
                        ' Release; without it the key would stay down after the call returns.
                        keybd_event(key, 0, 2, 0)
                        ' is_bouncing is checked before this tap, so it is sent once while revs stay
                        ' at or above the high setting, until the low tap.
                        is_bouncing = 1
                    End If

                    ' Runs after the high check in the same pass. A reading that meets both
                    ' checks, which can only happen when uf1l is at or above uf1h, therefore sends
                    ' two taps in one call and leaves is_bouncing at 0.
                    If newvalue <= uf1l.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        ' Re-arms the high tap for the next upward crossing.
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "XFG" Then
                ' Each remaining branch repeats the UF1 logic with its own check box, high text
                ' box and low text box, named as the vehicle code followed by rev, h and l.
                If xfgrev.Checked = True Then
                    If newvalue >= xfgh.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= xfgl.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "XRG" Then
                If xrgrev.Checked = True Then
                    If newvalue >= xrgh.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    ' VB's And evaluates both operands, so the comparison against the text box
                    ' runs on every pass, even when is_bouncing already rules the tap out. An
                    ' entry that makes that comparison throw therefore ends the pass on every
                    ' tick.
                    If newvalue <= xrgl.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "LX4" Then
                If lx4rev.Checked = True Then
                    If newvalue >= lx4h.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= lx4l.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "LX6" Then
                If lx6rev.Checked = True Then
                    If newvalue >= lx6h.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= lx6l.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "RB4" Then
                If rb4rev.Checked = True Then
                    If newvalue >= rb4h.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= rb4l.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "FXO" Then
                If fxorev.Checked = True Then
                    If newvalue >= fxoh.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= fxol.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "XRT" Then
                If xrtrev.Checked = True Then
                    If newvalue >= xrth.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= xrtl.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "RAC" Then
                ' Same pattern, using the RAC boxes.
                If racrev.Checked = True Then
                    If newvalue >= rach.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= racl.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "FZ5" Then
                If fz5rev.Checked = True Then
                    If newvalue >= fz5h.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= fz5l.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "UFR" Then
                If ufrrev.Checked = True Then
                    If newvalue >= ufrh.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= ufrl.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "XFR" Then
                If xfrrev.Checked = True Then
                    If newvalue >= xfrh.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= xfrl.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "FXR" Then
                If fxrrev.Checked = True Then
                    If newvalue >= fxrh.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= fxrl.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "XRR" Then
                If xrrrev.Checked = True Then
                    If newvalue >= xrrh.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= xrrl.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "FZR" Then
                ' An unticked box here, as in every branch, skips both checks without touching the
                ' latch, so ticking it again resumes from the saved state.
                If fzrrev.Checked = True Then
                    If newvalue >= fzrh.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= fzrl.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "MRT" Then
                If mrtrev.Checked = True Then
                    If newvalue >= mrth.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= mrtl.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "FBM" Then
                If fbmrev.Checked = True Then
                    If newvalue >= fbmh.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= fbml.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "FOX" Then
                If foxrev.Checked = True Then ' FOX
                    If newvalue >= foxh.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= foxl.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            ElseIf veh = "FO8" Then
                ' FO8 is the last code tested. Any other veh value falls through to the End If
                ' with no tap and no change to is_bouncing, and the pass still sets
                ' high_rev_ready.
                If fo8rev.Checked = True Then ' FO8
                    If newvalue >= fo8h.Text And is_bouncing = 0 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 1
                    End If

                    If newvalue <= fo8l.Text And is_bouncing = 1 Then
                        keybd_event(key, 0, 1, 0)
                        Thread.Sleep(bouncetimer)
                        keybd_event(key, 0, 2, 0)
                        is_bouncing = 0
                    End If
                End If
            End If

            ' Reached only when nothing in the Try threw. The empty Catch swallows any exception,
            ' which leaves high_rev_ready False until a later pass completes.
            high_rev_ready = True
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Each tick evaluates the current reading once, and the tick's handling includes any key hold
    ''' pauses taken during that evaluation.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer5.Tick

         ' Every statement in update_high_revs sits inside its Try, so no exception from it
         ' reaches this handler.
         update_high_revs()

    End Sub
End Class
