''' <summary>
''' Rules text is loaded from resources into a docked rich text box.
''' </summary>
Public Class FormRules

End Class
