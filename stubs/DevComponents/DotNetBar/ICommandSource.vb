' Stand-in for DevComponents.DotNetBar.ICommandSource: an item that runs a Command with a parameter.
Namespace DevComponents.DotNetBar
    Public Interface ICommandSource
        Property Command As Command
        Property CommandParameter As Object
    End Interface
End Namespace
