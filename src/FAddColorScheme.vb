''' <summary>
''' Asks for the name of a new color scheme. The main form reads txtNewColorStyleName when the dialog
''' returns DialogResult.OK.
''' </summary>
Public Class FAddColorScheme

End Class
