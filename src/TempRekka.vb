Friend Class Rekka
    Inherits Form
End Class
