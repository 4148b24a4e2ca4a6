' Stand-in for Visual Basic's My.Application, which .NET on Linux does not provide: only the member
' this tool reads, My.Application.Info.DirectoryPath (the folder holding the program's assembly).
Namespace My

    <HideModuleName>
    Friend Module MyApplicationModule
        Friend ReadOnly Application As New MyApplication
    End Module

    Friend Class MyApplication
        Public ReadOnly Info As New MyAssemblyInfo
    End Class

    Friend Class MyAssemblyInfo
        Public ReadOnly Property DirectoryPath As String
            Get
                Return System.IO.Path.GetDirectoryName(GetType(MyAssemblyInfo).Assembly.Location)
            End Get
        End Property
    End Class

End Namespace
