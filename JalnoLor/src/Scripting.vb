' Compiles script source text into a DLL on disk, and finds a class in an assembly that implements
' a named interface. The enum overload of CompileScript only picks a VB or C# CodeDom provider and
' hands off to the provider overload. That overload writes the output to a VBScript folder under
' the temp directory, records the DLL's file name on frmxml, and references the caller's assembly,
' a file derived from its path, extra DLLs listed in frmxml.DLLReferences and a fixed set of
' framework assemblies. FindInterface takes an assembly and returns an instance of a matching
' type. Option Compare Text makes this file's default string comparisons case-insensitive.
Option Compare Text

Friend Class Scripting

    Public Enum Languages
        VB = 0
        CSharp = 1 '.NET
    End Enum
    Public DllReferences() As String
    ''' <summary>
    ''' A Language value outside the enum leaves Provider as Nothing, and the provider overload then
    ''' fails when it calls CreateCompiler.
    ''' </summary>
    Public Shared Function CompileScript(ByVal Source As String, ByVal Reference As String, ByVal Language As Scripting.Languages, ByVal iHash As Integer) As CodeDom.Compiler.CompilerResults
        'Language = dev language to use(vb or csharp)
        Dim Provider As CodeDom.Compiler.CodeDomProvider = Nothing
        'Create a provider instance that corresponds with the language
        Select Case Language
            Case Scripting.Languages.VB
                Provider = New Microsoft.VisualBasic.VBCodeProvider
            Case Scripting.Languages.CSharp
                Provider = New Microsoft.CSharp.CSharpCodeProvider
        End Select
        Return CompileScript(Source, Reference, Provider, iHash)
    End Function

    ''' <summary>
    ''' iHash alone names the output file, so calls with the same hash write to the same path; for
    ''' example, 42 gives Script42.dll in the temp VBScript folder.
    ''' </summary>
    Public Shared Function CompileScript(ByVal Source As String, ByVal Reference As String, ByVal Provider As CodeDom.Compiler.CodeDomProvider, ByVal iHash As Integer) As CodeDom.Compiler.CompilerResults
        'Provider = provider to use for compiling
        Dim Compiler As CodeDom.Compiler.ICodeCompiler = Provider.CreateCompiler 'Create a compiler that corresponds with the provider
        Dim CompilerParams As New CodeDom.Compiler.CompilerParameters 'Create the compile parameters
        Dim Results As CodeDom.Compiler.CompilerResults
        'configure the parameters
        Dim dllFileNmaePath As String = IO.Path.Combine(IO.Path.GetTempPath(), "VBScript")
        If Not (System.IO.Directory.Exists(dllFileNmaePath)) Then
            System.IO.Directory.CreateDirectory(dllFileNmaePath)
        End If
        dllFileNmaePath = IO.Path.Combine(dllFileNmaePath, "Script" & iHash.ToString() & ".dll")
        ' Only the bare file name is stored on frmxml; the full path exists only in
        ' CompilerParams.
        frmxml.dllFileName = "Script" & iHash.ToString() & ".dll"

        With CompilerParams
            .GenerateExecutable = False
            .OutputAssembly = dllFileNmaePath
            ' With GenerateInMemory False, the compiled assembly is kept as the file at
            ' OutputAssembly.
            .GenerateInMemory = False
            .IncludeDebugInformation = False
            If Reference IsNot Nothing AndAlso Reference.Length > 0 Then
                .ReferencedAssemblies.Add(Reference)
                Try
                    ' A reference path containing AInterfaces.dll also gets a YourCode.dll
                    ' reference at the rewritten path, added only if that file exists; errors here
                    ' are swallowed, and the original reference stays added.
                    Reference = Replace(Reference, "AInterfaces.dll", "YourCode.dll")
                    If System.IO.File.Exists(Reference) Then
                        .ReferencedAssemblies.Add(Reference)
                    End If
                Catch ex As Exception
                End Try

            End If
            Dim customDllName As String
            Try
                customDllName = System.AppDomain.CurrentDomain.BaseDirectory()
                ' The loop starts at index 1, so element 0 is never used. Entries are file names
                ' relative to the application's base directory, and blank or missing ones are
                ' skipped. Any exception, such as UBound on a Nothing array, ends the loop
                ' silently and compilation goes on.
                For iCount As Integer = 1 To UBound(frmxml.DLLReferences) Step 1
                    If Len(frmxml.DLLReferences(iCount)) > 0 Then
                        If System.IO.File.Exists(customDllName & frmxml.DLLReferences(iCount)) Then
                            .ReferencedAssemblies.Add(customDllName & frmxml.DLLReferences(iCount))
                        End If
                    End If
                Next
            Catch ex As Exception

            End Try

            .ReferencedAssemblies.Add("System.Windows.Forms.dll")
            .ReferencedAssemblies.Add("System.dll")
            .ReferencedAssemblies.Add("System.Xml.dll")
            .ReferencedAssemblies.Add("System.Data.dll")
            .ReferencedAssemblies.Add("Microsoft.VisualBasic.dll")
            .ReferencedAssemblies.Add("System.Drawing.dll")
            .ReferencedAssemblies.Add("System.Web.Services.dll")
        End With

        ' Compile errors do not throw; they come back in Results.Errors for the caller to check.
        Results = Compiler.CompileAssemblyFromSource(CompilerParams, Source)

        Return Results
    End Function

    ''' <summary>
    ''' Uses the first type in GetTypes order whose interface name matches, ignoring case, and
    ''' creates it through its default constructor; returns Nothing if no type matches.
    ''' </summary>
    Public Shared Function FindInterface(ByVal DLL As System.Reflection.Assembly, ByVal InterfaceName As String) As Object

        ' Get a list of classes inside the given DLL
        Dim TypeList() As Type = DLL.GetTypes
        Dim typ As Type
        For Each typ In TypeList
            ' If a class that implements the given interface is found...
            If typ.GetInterface(InterfaceName, True) IsNot Nothing Then
                ' Return an instance of this type.
                Return DLL.CreateInstance(typ.FullName)
            End If
        Next

        ' No classes found that implement the interface.
        Return Nothing
    End Function
End Class
