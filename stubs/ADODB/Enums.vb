' Stand-in for ADODB (Microsoft ActiveX Data Objects): the enumerations the callers name, with ADO's values.

Public Enum ObjectStateEnum
    adStateClosed = 0
    adStateOpen = 1
End Enum

Public Enum ConnectOptionEnum
    adConnectUnspecified = -1
End Enum

Public Enum ParameterDirectionEnum
    adParamInput = 1
End Enum

Public Enum LockTypeEnum
    adLockReadOnly = 1
End Enum

Public Enum CursorTypeEnum
    adOpenKeyset = 1
    adOpenStatic = 3
End Enum

Public Enum DataTypeEnum
    adDate = 7
    adVarWChar = 202
End Enum

Public Enum CursorLocationEnum
    adUseClient = 3
End Enum

Public Enum CommandTypeEnum
    adCmdText = 1
End Enum

Public Enum SchemaEnum
    adSchemaTables = 20
End Enum
