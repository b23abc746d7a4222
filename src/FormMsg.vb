''' <summary>
''' Message window; the tests read the reason it shows from its TextBoxMsg box.
''' </summary>
Public Class FormMsg

End Class
