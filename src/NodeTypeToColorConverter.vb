' Turns a node's NodeModelType into a colour name for bindings: RedNode, GreenNode and BlueNode
' give "Red", "Green" and "Blue", and any other value gives "White". Conversion back is not
' supported.
Imports System.Globalization
Imports System.Windows.Data

Public Class NodeTypeToColorConverter : Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' Converting Nothing yields the enum's zero value, RedNode, so a null input comes out as
        ' "Red".
        Dim nodeType As NodeModelType = CType(value, NodeModelType)

        Select Case nodeType
            Case NodeModelType.RedNode
                Return "Red"
            Case NodeModelType.GreenNode
                Return "Green"
            Case NodeModelType.BlueNode
                Return "Blue"
            Case Else
                Return "White"
        End Select
    End Function

    ''' <summary>
    ''' Throws on every call, so bindings that use this converter must not write values back.
    ''' </summary>
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
