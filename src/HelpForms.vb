''' <summary>The help windows that the dialogs' help labels open.</summary>
Friend Class Maru3
    Inherits Form
End Class
Friend Class Maru4
    Inherits Form
End Class
Friend Class Maru5
    Inherits Form
End Class
Friend Class Maru6
    Inherits Form
End Class
Friend Class Maru7
    Inherits Form
End Class
Friend Class Maru8
    Inherits Form
End Class
Friend Class Pro12
    Inherits Form
End Class
Friend Class Method12
    Inherits Form
End Class
Friend Class ModuleSet
    Inherits Form
End Class
Friend Class help3
    Inherits Form
End Class
Friend Class Rmaru1
    Inherits Form
End Class
Friend Class Rmaru2
    Inherits Form
End Class
Friend Class Rmaru3
    Inherits Form
End Class
