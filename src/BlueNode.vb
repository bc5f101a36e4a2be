''' <summary>
''' Subclass of NodeModel that adds no members; it behaves exactly like NodeModel.
''' </summary>
Public Class BlueNode
    Inherits NodeModel
End Class
