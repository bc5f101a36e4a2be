' Holds one graph node for binding: text fields, an image path, visibility, a type tag and
' outgoing connections. Each setter stores the value and raises PropertyChanged with its
' property's name, and every setter except Connections skips a value equal to the current one.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows
Public Class NodeModel : Implements INotifyPropertyChanged
#Region "Variables"
    Private _label As String
    Private _toolTip As String
    Private _description As String
    Private _imagePath As String
    ''' <summary>
    ''' Starts as Visible, so a node shows even if this is never set.
    ''' </summary>
    Private _visible As Visibility = Visibility.Visible
    ''' <summary>
    ''' When never set, this holds the enum's zero value, RedNode.
    ''' </summary>
    Private _nodeType As NodeModelType
    ''' <summary>
    ''' Stays Nothing until Connections is assigned, so a node without links has no collection at
    ''' all rather than an empty one.
    ''' </summary>
    Private _connections As ObservableCollection(Of ConnectionModel)
#End Region

#Region "Properties"
    Public Property Label As String
        Get
            Return _label
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and "" as equal, so changing one to the other is
            ' skipped and raises no event; ToolTip, Description and ImagePath work the same way.
            If value <> _label Then
                _label = value
                RaiseOnPropertyChanged("Label")
            End If
        End Set
    End Property

    Public Property ToolTip As String
        Get
            Return _toolTip
        End Get
        Set(value As String)
            If value <> _toolTip Then
                _toolTip = value
                RaiseOnPropertyChanged("ToolTip")
            End If
        End Set
    End Property

    Public Property Description As String
        Get
            Return _description
        End Get
        Set(value As String)
            If value <> _description Then
                _description = value
                RaiseOnPropertyChanged("Description")
            End If
        End Set
    End Property

    Public Property ImagePath As String
        Get
            Return _imagePath
        End Get
        Set(value As String)
            If value <> _imagePath Then
                _imagePath = value
                RaiseOnPropertyChanged("ImagePath")
            End If
        End Set
    End Property

    Public Property Visible As Visibility
        Get
            Return _visible
        End Get
        Set(value As Visibility)
            If _visible <> value Then
                _visible = value
                RaiseOnPropertyChanged("Visible")
            End If
        End Set
    End Property

    Public Property NodeType As NodeModelType
        Get
            Return _nodeType
        End Get
        Set(value As NodeModelType)
            If value <> _nodeType Then
                _nodeType = value
                RaiseOnPropertyChanged("NodeType")
            End If
        End Set
    End Property

    Public Property Connections As ObservableCollection(Of ConnectionModel)
        Get
            Return _connections
        End Get
        Set(value As ObservableCollection(Of ConnectionModel))
            ' There is no equality check here, so reassigning the same collection still raises the
            ' event; adding or removing items raises only the collection's own CollectionChanged.
            _connections = value
            RaiseOnPropertyChanged("Connections")
        End Set
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' The name passed must match a property name exactly for bindings on that property to refresh.
    ''' </summary>
    Public Sub RaiseOnPropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
#End Region

#Region "INotifyPropertyChanged Interface"
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
#End Region
End Class


#Region "Enums"
Public Enum NodeModelType
    RedNode
    BlueNode
    GreenNode
End Enum
#End Region
