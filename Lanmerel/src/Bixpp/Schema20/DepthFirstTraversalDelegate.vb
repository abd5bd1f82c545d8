Namespace Bixpp.Schema20
    ''' <summary>
    ''' Handler of the Shared DepthFirstTraversalEvent of each schema class: sender is the node
    ''' visited, parent the node above it, context what the caller passed to DepthFirstTraversal.
    ''' </summary>
    Public Delegate Sub DepthFirstTraversalDelegate(ByVal sender As Object, ByVal parent As Object, ByVal context As Object)
End Namespace
