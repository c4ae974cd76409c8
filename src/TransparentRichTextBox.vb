''' <summary>
''' The emulator's MIDI log: a RichTextBox that takes a transparent BackColor, so the form's
''' background shows behind the text, and an optional Image for it.
''' </summary>
Public Class TransparentRichTextBox
    Inherits RichTextBox

    Public Sub New()
        MyBase.New()
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub

    ''' <summary>
    ''' A background picture for the log; Nothing leaves the form's own background.
    ''' </summary>
    Public Property Image As Image

End Class
