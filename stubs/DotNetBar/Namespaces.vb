' Stand-in for DevComponents DotNetBar (not available here), written from the program's calls:
' the program imports these namespaces but calls nothing in them, so each holds one empty class
' that makes the namespace exist.

Namespace DevComponents.DotNetBar.Rendering
    Public NotInheritable Class RenderingNamespace
    End Class
End Namespace

Namespace DevComponents.Editors
    Public NotInheritable Class EditorsNamespace
    End Class
End Namespace

Namespace DevComponents.Editors.DateTimeAdv
    Public NotInheritable Class DateTimeAdvNamespace
    End Class
End Namespace

Namespace DevComponents.AdvTree
    Public NotInheritable Class AdvTreeNamespace
    End Class
End Namespace
