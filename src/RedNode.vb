''' <summary>
''' Subclass of NodeModel that adds no members; it behaves exactly like NodeModel.
''' </summary>
Public Class RedNode
    Inherits NodeModel
End Class
