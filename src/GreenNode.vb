''' <summary>
''' Subclass of NodeModel that adds no members; it behaves exactly like NodeModel.
''' </summary>
Public Class GreenNode
    Inherits NodeModel
End Class
