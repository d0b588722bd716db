''' <summary>
''' Settings and checks shared by the library's controls. The highlight colours are read by the
''' controls each time they take focus, so a change here applies from the next focus on.
''' </summary>
Public Module gbControlsLib
    ''' <summary>
    ''' ForeColor given to a control's caption label (MyLabel) while the control has focus.
    ''' </summary>
    Public Property HighlightLabelForeColor As Color = SystemColors.HotTrack
    ''' <summary>
    ''' BackColor of a text box while it has focus.
    ''' </summary>
    Public Property HighlightControlBackColor As Color = Color.LightYellow

    ''' <summary>
    ''' Called by the date and number boxes when they take focus. The library needs no set-up
    ''' before that, so there is nothing to check and the call returns at once.
    ''' </summary>
    Public Sub VerifyLib()
    End Sub
End Module
