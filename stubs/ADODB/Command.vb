' Stand-in for ADODB.Command, Parameters and Parameter (Microsoft ActiveX Data Objects) over
' System.Data.Odbc: the ? markers in CommandText are bound by position in Append order.
Imports System.Data.Odbc
Imports System.Runtime.InteropServices

<ProgId("ADODB.Command")>
Public Class Command

    Public Property ActiveConnection As Connection
    Public Property CommandText As String
    Public Property CommandType As CommandTypeEnum = CommandTypeEnum.adCmdText
    Public ReadOnly Property Parameters As New Parameters

    Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = 0, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
        ' Direction and Size are dropped here, unlike ADO, which keeps both; every parameter binds
        ' as input.
        Return New Parameter With {.Name = Name, .Type = Type, .Value = Value}
    End Function

    ''' <summary>
    ''' Parameters and Options are ignored here, unlike ADO, where a Parameters array supplies the
    ''' values.
    ''' </summary>
    Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional ByRef Parameters As Object = Nothing, Optional Options As Integer = -1) As Recordset
        Dim rs As New Recordset
        RecordsAffected = rs.Load(CreateOdbcCommand())
        Return rs
    End Function

    Friend Function CreateOdbcCommand() As OdbcCommand
        If ActiveConnection Is Nothing Then Throw New InvalidOperationException("The connection cannot be used to perform this operation.")
        Dim cmd As OdbcCommand = ActiveConnection.CreateOdbcCommand(CommandText)
        For Each p As Parameter In Parameters.Items
            Dim op As New OdbcParameter()
            op.ParameterName = p.Name
            Select Case p.Type
                Case DataTypeEnum.adDate : op.OdbcType = OdbcType.DateTime
                Case DataTypeEnum.adVarWChar : op.OdbcType = OdbcType.NVarChar
            End Select
            op.Value = If(p.Value, DBNull.Value)
            cmd.Parameters.Add(op)
        Next
        Return cmd
    End Function

End Class

Public Class Parameters

    Friend ReadOnly Items As New List(Of Parameter)

    Public Sub Append([Object] As Object)
        Items.Add(DirectCast([Object], Parameter))
    End Sub

End Class

Public Class Parameter
    Friend Name As String
    Friend Type As DataTypeEnum
    Friend Value As Object
End Class
