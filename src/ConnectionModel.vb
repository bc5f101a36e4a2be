''' <summary>
''' A link from a node to another node: Target is the node it points to, Weight its weight.
''' </summary>
Public Class ConnectionModel
    Public Property Target As NodeModel
    Public Property Weight As Double
End Class
