''' <summary>
''' What every plug-in in the Plugins folder implements. The Viewer finds it by the name
''' "Plugins.IPlugin", creates the class and adds it, as a control, to its view.
''' </summary>
Public Interface IPlugin
    ''' <summary>
    ''' Shows the file and returns a text for the status bar.
    ''' </summary>
    Function View(ByVal FilePath As String) As String
    Function Thumb(ByVal FilePath As String, ByVal Width As Integer, ByVal Height As Integer) As Image
    ReadOnly Property PluginName() As String
    ReadOnly Property Vendor() As String
    ReadOnly Property Version() As String
End Interface
