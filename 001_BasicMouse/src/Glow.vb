''' <summary>
''' Fades a control's back and fore colors over 15 frames, either toward the highlight colors or
''' back to the normal ones. The caller's thread is blocked while the fade runs.
''' </summary>
Public Class Glow

    '      Glow Class

    ' This class lets you apply a smooth glow to a control.
    ' It should work on most any control you want. It is IMPORTANT
    ' that you set the control you apply it to's Property "Style" to FLAT.
    '
    '      Examples:
    '					Dim MyGlow As New Glow
    '					MyGlow.MouseEnterEvent(Me.BtnOK, True)
    '					MyGlow.MouseEnterEvent(Me.BtnOK, False)
    '
    '				 Hovering: True applies the glow, False removes the glow
    '

    Public Sub MouseEnterEvent(ByVal ctrl As Control, ByVal Hovering As Boolean)

        ' Because this is True, the ElseIf below is simply the Hovering = True branch; each
        ' branch sets all twelve range values.
        Const ContinueBackgound As Boolean = True
        Dim MaxBackStepUp As Int16
        Dim MaxBackStepDown As Int16
        Dim MaxBackStepLeft As Int16
        Dim MaxForeStepUp As Int16
        Dim MaxForeStepDown As Int16
        Dim MaxForeStepLeft As Int16
        Dim MaxBackUp As Int16
        Dim MaxBackDown As Int16
        Dim MaxBackLeft As Int16
        Dim MaxForeUp As Int16
        Dim MaxForeDown As Int16
        Dim MaxForeLeft As Int16

        Dim CurrentBackUp As Int16
        Dim CurrentBackDown As Int16
        Dim CurrentBackLeft As Int16
        Dim CurrentForeUp As Int16
        Dim CurrentForeDown As Int16
        Dim CurrentForeLeft As Int16
        Dim Counter As Int16
        'Prepare ranges.
        If Hovering = False Then
            'Range Determination (From)
            MaxBackStepUp = &HCE
            MaxBackStepDown = &H24
            MaxBackStepLeft = &H1C
            MaxForeStepUp = SystemColors.ActiveCaptionText.R
            MaxForeStepDown = SystemColors.ActiveCaptionText.G
            MaxForeStepLeft = SystemColors.ActiveCaptionText.B
            'Range Determination (To)
            MaxBackUp = SystemColors.Control.R
            MaxBackDown = SystemColors.Control.G
            MaxBackLeft = SystemColors.Control.B
            MaxForeUp = SystemColors.ControlText.R
            MaxForeDown = SystemColors.ControlText.G
            MaxForeLeft = SystemColors.ControlText.B
        ElseIf Hovering = ContinueBackgound Then
            'Range Determination (From)
            MaxBackStepUp = SystemColors.Control.R
            MaxBackStepDown = SystemColors.Control.G
            MaxBackStepLeft = SystemColors.Control.B
            MaxForeStepUp = SystemColors.ControlText.R
            MaxForeStepDown = SystemColors.ControlText.G
            MaxForeStepLeft = SystemColors.ControlText.B
            'Range Determination (To)
            MaxBackUp = &HCE
            MaxBackDown = &H24
            MaxBackLeft = &H1C
            MaxForeUp = SystemColors.ActiveCaptionText.R
            MaxForeDown = SystemColors.ActiveCaptionText.G
            MaxForeLeft = SystemColors.ActiveCaptionText.B
        End If


        'Range Determinations (Calculations)
        Dim MaxBackStepUpDn As Int16 = (MaxBackUp - MaxBackStepUp) / 16
        Dim MaxBackStepDownDn As Int16 = (MaxBackDown - MaxBackStepDown) / 16
        Dim MaxBackStepLeftDn As Int16 = (MaxBackLeft - MaxBackStepLeft) / 16
        Dim MaxForeStepUpDn As Int16 = (MaxForeUp - MaxForeStepUp) / 16
        Dim MaxForeStepDownDn As Int16 = (MaxForeDown - MaxForeStepDown) / 16
        Dim MaxForeStepLeftDn As Int16 = (MaxForeLeft - MaxForeStepLeft) / 16

        'Loop Setting
        CurrentBackUp = MaxBackStepUp
        CurrentBackDown = MaxBackStepDown
        CurrentBackLeft = MaxBackStepLeft
        CurrentForeUp = MaxForeStepUp
        CurrentForeDown = MaxForeStepDown
        CurrentForeLeft = MaxForeStepLeft

        Counter = 0
        ' Runs 15 frames (Counter 0 to 14). In the example above red ends at 240 - 30 = 210,
        ' not 206, so the exact end colors are set after the loop.
        Do
            'Increment the value
            CurrentBackUp += MaxBackStepUpDn
            CurrentBackDown += MaxBackStepDownDn
            CurrentBackLeft += MaxBackStepLeftDn
            CurrentForeUp += MaxForeStepUpDn
            CurrentForeDown += MaxForeStepDownDn
            CurrentForeLeft += MaxForeStepLeftDn
            'Make sure we don't set the value too low
            If CurrentBackUp < 0 Then CurrentBackUp = 0
            If CurrentForeUp < 0 Then CurrentForeUp = 0
            ctrl.BackColor = Color.FromArgb(CurrentBackUp, CurrentBackDown, CurrentBackLeft)
            ctrl.ForeColor = Color.FromArgb(CurrentForeUp, CurrentForeDown, CurrentForeLeft)
            ' The thread sleeps instead of returning to the message loop, so Refresh is needed
            ' to paint each frame right away.
            ctrl.Refresh()
            ' Delays of 30, 28, ... 2 ms, so the fade speeds up and takes 240 ms in all.
            Threading.Thread.Sleep(30 - (Counter * 2)) 'Wait (makes it smooth)
            Counter += 1
        Loop Until Counter = 15
        ' Sets the exact end colors, since rounded steps never land on them.
        If Hovering = False Then
            ctrl.BackColor = SystemColors.Control
            ctrl.ForeColor = SystemColors.ControlText
        ElseIf Hovering = ContinueBackgound Then
            ctrl.BackColor = Color.FromArgb(&HCE, &H24, &H1C)
            ctrl.ForeColor = SystemColors.ActiveCaptionText
        End If
        'At the end, we must just make sure that the background color matches the control.
        ' This resolves any problems that we had.
    End Sub

End Class
