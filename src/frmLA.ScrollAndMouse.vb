' Sizes the horizontal scroll steps and places two measurement markers on the waveform view with
' the mouse. A left click sets marker one and a right click sets marker two, each snapped to the
' nearest sample column. The marker times relative to the trigger, their difference and its
' frequency are shown under a lock on myLA.
Imports System.IO.Ports

Partial Public Class frmLA
    Inherits System.Windows.Forms.Form

    Private Function RoundNumber(ByVal Zahl As Double) As Double
        ' Rounds to the nearest multiple of 5, e.g. 13 gives 2.6, then 3, then 15.
        Return Math.Round(Zahl / 5, 0) * 5
    End Function

    Friend Sub computeScrollsteps(ByVal scrollbarValue As Double)
        ' Visible span in samples is screen pixels divided by pixels per sample; the small step is
        ' a quarter of it and the large step three quarters.
        Dim myVisibleSpan As Double = basics.myScreenLen / ModLA.myZoom
        Dim mySmallChange As Double = 0.25 * myVisibleSpan
        Dim myLargeChange As Double = 0.75 * myVisibleSpan
        HScrollBar1.SmallChange = mySmallChange
        HScrollBar1.LargeChange = myLargeChange
    End Sub

    Private Sub pbView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbView.MouseDown
        Dim Timecalculation As Double
        Dim xInt As Long
        Dim myMethodName As String = "frmLA: pbView_MouseDown"

        ' With myZoom 4, e.X 10 gives fraction 0.5, which rounds down to 8; e.X 11 gives 0.75,
        ' which rounds up to 12.
        Timecalculation = e.X / myZoom - Math.Floor(e.X / myZoom)
        If (Timecalculation <= 0.5) Then
            xInt = Math.Floor(e.X / myZoom) * myZoom
        Else
            xInt = Math.Ceiling(e.X / myZoom) * myZoom
        End If

        ' Ignores clicks right of the last captured sample.
        If xInt >= (LA.myHWInfo.samples_max - LA.tMin + 1) * myZoom Then Exit Sub

        SyncLock myLA
            If LA.tMax Then
                ' Markers die neue Position geben:
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    myTrigg1IsActive = True
                    labHTrigger1.Left = xInt + Panel1.Location.X - labHTrigger1.Width
                    ' Converts the snapped pixel back to an absolute sample index.
                    myTrigg1Pos = LA.tMin + xInt / myZoom
                    labHTrigger1.Text = "M1=" & computeTime(myTrigg1Pos - myTriggPos)
                    labTrigger1.Left = xInt
                    labHTrigger1.Visible = True
                    labTrigger1.Visible = True
                End If
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    myTrigg2IsActive = True
                    labHTrigger2.Left = xInt + Panel1.Location.X - labHTrigger2.Width
                    myTrigg2Pos = LA.tMin + xInt / myZoom
                    labHTrigger2.Text = "M2=" & computeTime(myTrigg2Pos - myTriggPos)
                    labTrigger2.Left = xInt
                    labHTrigger2.Visible = True
                    labTrigger2.Visible = True
                End If
                ' The absolute value makes the result independent of which marker lies left.
                txtTriggDiff.Text = computeTime(Math.Abs(myTrigg2Pos - myTrigg1Pos))
                txtTriggDiffFreq.Text = computeFreq(Math.Abs(myTrigg2Pos - myTrigg1Pos))
            End If
            ' Runs for every click in range, even when the marker block above was skipped.
            refreshC1C2(labTrigger1.Left, labTrigger2.Left)
        End SyncLock
    End Sub
End Class
