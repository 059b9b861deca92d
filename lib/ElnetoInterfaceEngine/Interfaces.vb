''' <summary>
''' What the engine calls on a module's property page.
''' </summary>
Public Interface IModulePropAPI
    Sub SetHost(ByRef theHost As Object)
    ReadOnly Property Dirty() As Boolean
    Sub Apply()
End Interface

''' <summary>
''' What a property page calls on the engine: a message to a module, answered with text, and a
''' folder looked up by its entry and store ids (Nothing when there is none).
''' </summary>
Public Interface IEngineAPI
    Function YSSendMessageToModule(ByVal moduleName As String, ByVal message As String) As String
    Function YSGetFolder(ByVal entryId As String, ByVal storeId As String) As Object
End Interface
