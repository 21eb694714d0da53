''' <summary>
''' The helper module the screen imports (PAY01HRALL.ClsUtility) for GetDataTableSize; it hands on
''' to the linked clsUtil.
''' </summary>
Public Module ClsUtility
    Public Function GetDataTableSize(ByVal dt As DataTable) As Long
        Return clsUtil.GetDataTableSize(dt)
    End Function
End Module
