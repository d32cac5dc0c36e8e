''' <summary>
''' Shows the report on one pupil's check that main writes into ychenik. The close button is the
''' form's CancelButton, so it closes the dialog.
''' </summary>
Public Class statistika_uchenik
End Class
