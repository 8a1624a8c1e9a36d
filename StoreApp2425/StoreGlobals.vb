Namespace Global.StoreApp2425
''' <summary>
''' What StoreApp2425's code binds to under these names: an imported type (System.Type) would win
''' over Module1's member, so Type hands on to the one shared Module1.Type that RepotPRINT reads,
''' and t is this part's loop counter (Module1.t holds VelvoZo's number words).
''' </summary>
Module StoreGlobals
    Public t As Integer

    Public Property [Type] As String
        Get
            Return Global.VelvoZo.Module1.Type
        End Get
        Set(ByVal value As String)
            Global.VelvoZo.Module1.Type = value
        End Set
    End Property
End Module
End Namespace
