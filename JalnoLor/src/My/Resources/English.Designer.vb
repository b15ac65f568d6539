Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class English

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("JalnoLor.English", GetType(English).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property AsJalnoLorForm() As String
            Get
                Return ResourceManager.GetString("AsJalnoLorForm", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AsImage() As String
            Get
                Return ResourceManager.GetString("AsImage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AsPDFFile() As String
            Get
                Return ResourceManager.GetString("AsPDFFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DocumentProtection() As String
            Get
                Return ResourceManager.GetString("DocumentProtection", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EmailForm() As String
            Get
                Return ResourceManager.GetString("EmailForm", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExporttoXML() As String
            Get
                Return ResourceManager.GetString("ExporttoXML", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property File() As String
            Get
                Return ResourceManager.GetString("File", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ImportData() As String
            Get
                Return ResourceManager.GetString("ImportData", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewTemplate() As String
            Get
                Return ResourceManager.GetString("NewTemplate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OpenDocument() As String
            Get
                Return ResourceManager.GetString("OpenDocument", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Openexistingformtemplate() As String
            Get
                Return ResourceManager.GetString("Openexistingformtemplate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Print() As String
            Get
                Return ResourceManager.GetString("Print", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RecentFiles() As String
            Get
                Return ResourceManager.GetString("RecentFiles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Save() As String
            Get
                Return ResourceManager.GetString("Save", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Saveas() As String
            Get
                Return ResourceManager.GetString("Saveas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaveasJalnoLorFile() As String
            Get
                Return ResourceManager.GetString("SaveasJalnoLorFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaveasImageFile() As String
            Get
                Return ResourceManager.GetString("SaveasImageFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaveasPDFFile() As String
            Get
                Return ResourceManager.GetString("SaveasPDFFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadDownload() As String
            Get
                Return ResourceManager.GetString("UploadDownload", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadFiles() As String
            Get
                Return ResourceManager.GetString("UploadFiles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Viewer() As String
            Get
                Return ResourceManager.GetString("Viewer", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
