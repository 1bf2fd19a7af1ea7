''' <summary>The handler of an entity's RemoteEvent.</summary>
Public Delegate Sub NTSEventHandler(ByVal sender As Object, ByRef e As NTSEventArgs)
