Namespace Global.ElnetoInterfaceEngine

    ''' <summary>
    ''' What the host calls on a module's property page, after creating it by its ProgId.
    ''' </summary>
    Public Interface IModulePropAPI
        Sub SetHost(ByRef theHost As Object)
        ReadOnly Property Dirty() As Boolean
        WriteOnly Property Enabled() As Boolean
        Sub Apply()
        Sub LoadValues()
        Function SendPropMessage(ByRef theMessage As String, ByRef theData As String) As String
    End Interface

End Namespace
