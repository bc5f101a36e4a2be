' Builds a fixed sample graph of twenty NodeModel instances and returns them in one observable
' collection. One green node is the hub; four blue nodes each hold a single connection to it, and
' fifteen red nodes each hold a single connection to one blue node. Every link therefore points
' one step toward the hub, and every weight is 1. Each node is declared before any node that links
' to it, because the initializers refer to earlier variables.
Imports System.Collections.ObjectModel

Public Module NodeProvider
    ''' <summary>
    ''' Every call builds new instances, so two results share no nodes and edits to one never show
    ''' in the other.
    ''' </summary>
    Public Function GetNodes() As ObservableCollection(Of NodeModel)
        Dim returnValue As New ObservableCollection(Of NodeModel)
        ' Inside the initializer, .Label reads the value set on the line above, so ToolTip copies
        ' "Green"; swapping those two lines would leave ToolTip as Nothing. The hub sets no
        ' Connections, so its Connections stays Nothing and callers walking links must allow for
        ' that.
        Dim greenNode As New NodeModel With {
            .Label = "Green",
            .ToolTip = .Label,
            .NodeType = NodeModelType.GreenNode
        }

        ' The hub is added first, at index 0; after it, each blue node is added just before the
        ' red nodes that point at it.
        returnValue.Add(greenNode)

        ' This first blue node links to greenNode, which must already exist; each node gets its
        ' own inline collection, so no two nodes share one.
        Dim blueNode2 As New NodeModel With {
            .Label = "Blue",
            .ToolTip = .Label,
            .NodeType = NodeModelType.BlueNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = greenNode,
                    .Weight = 1
                }
            }
        }
        ' Index 1; the three red nodes added next, at indexes 2 to 4, link here.
        returnValue.Add(blueNode2)

        ' Labels are not unique: all fifteen red nodes use "Red", so code that must tell nodes
        ' apart has to compare object references, not labels.
        Dim redNode As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode2,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode)

        ' Each initializer runs the setters, which raise PropertyChanged before any handler can be
        ' attached, so no listener sees these first values arrive.
        Dim redNode2 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode2,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode2)

        Dim redNode3 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode2,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode3)

        ' Second blue node, at index 5; redNode4 to redNode7, at indexes 6 to 9, link to it.
        Dim blueNode3 As New NodeModel With {
            .Label = "Blue",
            .ToolTip = .Label,
            .NodeType = NodeModelType.BlueNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = greenNode,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(blueNode3)

        Dim redNode4 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode3,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode4)

        Dim redNode5 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode3,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode5)

        Dim redNode6 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode3,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode6)

        Dim redNode7 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode3,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode7)

        ' Third blue node, at index 10; six red nodes at indexes 11 to 16 link to it, more than to
        ' any other blue node.
        Dim blueNode4 As New NodeModel With {
            .Label = "Blue",
            .ToolTip = .Label,
            .NodeType = NodeModelType.BlueNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = greenNode,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(blueNode4)

        Dim redNode8 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode4,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode8)

        Dim redNode9 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode4,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode9)

        Dim redNode10 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode4,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode10)

        Dim redNode11 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode4,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode11)

        Dim redNode12 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode4,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode12)

        Dim redNode13 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode4,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode13)

        ' Last blue node, at index 17; only redNode14 and redNode15, at indexes 18 and 19, link to
        ' it.
        Dim blueNode5 As New NodeModel With {
            .Label = "Blue",
            .ToolTip = .Label,
            .NodeType = NodeModelType.BlueNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = greenNode,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(blueNode5)

        Dim redNode14 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode5,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode14)

        Dim redNode15 As New NodeModel With {
            .Label = "Red",
            .ToolTip = .Label,
            .NodeType = NodeModelType.RedNode,
            .Connections = New ObservableCollection(Of ConnectionModel) From {
                New ConnectionModel With {
                    .Target = blueNode5,
                    .Weight = 1
                }
            }
        }
        returnValue.Add(redNode15)

        ' Result: 20 nodes and 19 connections, one per node other than the hub; the hub receives 4
        ' links, and the blue nodes receive 3, 4, 6 and 2 in list order.
        Return returnValue
    End Function
End Module
