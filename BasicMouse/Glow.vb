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
    '					MyGlow.Fade(Me.BtnOK, True)
    '					MyGlow.Fade(Me.BtnOK, False)
    '
    '				 Hovering: True applies the glow, False removes the glow
    '

    Public Sub Fade(ByVal ctrl As Control, ByVal Hovering As Boolean)

        ' Each branch sets all twelve range values.
        Dim FromBackR As Int16
        Dim FromBackG As Int16
        Dim FromBackB As Int16
        Dim FromForeR As Int16
        Dim FromForeG As Int16
        Dim FromForeB As Int16
        Dim ToBackR As Int16
        Dim ToBackG As Int16
        Dim ToBackB As Int16
        Dim ToForeR As Int16
        Dim ToForeG As Int16
        Dim ToForeB As Int16

        Dim CurrentBackR As Int16
        Dim CurrentBackG As Int16
        Dim CurrentBackB As Int16
        Dim CurrentForeR As Int16
        Dim CurrentForeG As Int16
        Dim CurrentForeB As Int16
        Dim Counter As Int16
        'Prepare ranges.
        If Hovering = False Then
            'Range Determination (From)
            FromBackR = &HCE
            FromBackG = &H24
            FromBackB = &H1C
            FromForeR = SystemColors.ActiveCaptionText.R
            FromForeG = SystemColors.ActiveCaptionText.G
            FromForeB = SystemColors.ActiveCaptionText.B
            'Range Determination (To)
            ToBackR = SystemColors.Control.R
            ToBackG = SystemColors.Control.G
            ToBackB = SystemColors.Control.B
            ToForeR = SystemColors.ControlText.R
            ToForeG = SystemColors.ControlText.G
            ToForeB = SystemColors.ControlText.B
        Else
            'Range Determination (From)
            FromBackR = SystemColors.Control.R
            FromBackG = SystemColors.Control.G
            FromBackB = SystemColors.Control.B
            FromForeR = SystemColors.ControlText.R
            FromForeG = SystemColors.ControlText.G
            FromForeB = SystemColors.ControlText.B
            'Range Determination (To)
            ToBackR = &HCE
            ToBackG = &H24
            ToBackB = &H1C
            ToForeR = SystemColors.ActiveCaptionText.R
            ToForeG = SystemColors.ActiveCaptionText.G
            ToForeB = SystemColors.ActiveCaptionText.B
        End If


        'Range Determinations (Calculations)
        Dim StepBackR As Int16 = (ToBackR - FromBackR) / 16
        Dim StepBackG As Int16 = (ToBackG - FromBackG) / 16
        Dim StepBackB As Int16 = (ToBackB - FromBackB) / 16
        Dim StepForeR As Int16 = (ToForeR - FromForeR) / 16
        Dim StepForeG As Int16 = (ToForeG - FromForeG) / 16
        Dim StepForeB As Int16 = (ToForeB - FromForeB) / 16

        'Loop Setting
        CurrentBackR = FromBackR
        CurrentBackG = FromBackG
        CurrentBackB = FromBackB
        CurrentForeR = FromForeR
        CurrentForeG = FromForeG
        CurrentForeB = FromForeB

        Counter = 0
        ' Runs 15 frames (Counter 0 to 14). In the example above red ends at 240 - 30 = 210,
        ' not 206, so the exact end colors are set after the loop.
        Do
            'Increment the value
            CurrentBackR += StepBackR
            CurrentBackG += StepBackG
            CurrentBackB += StepBackB
            CurrentForeR += StepForeR
            CurrentForeG += StepForeG
            CurrentForeB += StepForeB
            'Make sure we don't set the value too low
            If CurrentBackR < 0 Then CurrentBackR = 0
            If CurrentForeR < 0 Then CurrentForeR = 0
            ctrl.BackColor = Color.FromArgb(CurrentBackR, CurrentBackG, CurrentBackB)
            ctrl.ForeColor = Color.FromArgb(CurrentForeR, CurrentForeG, CurrentForeB)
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
        Else
            ctrl.BackColor = Color.FromArgb(&HCE, &H24, &H1C)
            ctrl.ForeColor = SystemColors.ActiveCaptionText
        End If
        'At the end, we must just make sure that the background color matches the control.
        ' This resolves any problems that we had.
    End Sub

End Class
