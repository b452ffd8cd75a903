''' <summary>
''' Help window opened by the Focuser form's Help button. It only shows the text set in its designer.
''' </summary>
Public Class HelpForm
End Class
