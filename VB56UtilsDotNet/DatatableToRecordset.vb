Imports System.Data

''' <summary>
''' Copia di un DataTable in un ADODB.Recordset, che i programmi VB6 leggono: un campo per colonna
''' (stesso nome, tipo ADO corrispondente), un record per riga, posizionato sul primo record.
''' </summary>
Public Class DatatableToRecordset

    ''' <summary>
    ''' Fields are appended in column order, so rs.Fields(i) matches row(i); a MaxLength of -1,
    ''' meaning no limit set, becomes 0.
    ''' </summary>
    Public Shared Function DtToRecordset(ByVal pDt As DataTable) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        For Each col As DataColumn In pDt.Columns
            rs.Fields.Append(col.ColumnName, AdoType(col.DataType), Math.Max(col.MaxLength, 0))
        Next
        ' Opened with no connection, the recordset is disconnected and in memory; fields can only
        ' be appended before Open.
        rs.Open()
        For Each row As DataRow In pDt.Rows
            rs.AddNew()
            For i As Integer = 0 To pDt.Columns.Count - 1
                rs.Fields(i).Value = row(i)
            Next
            rs.Update()
        Next
        rs.MoveFirst()
        Return rs
    End Function

    ''' <summary>
    ''' Maps by TypeCode, so Decimal becomes adCurrency, and types not listed, such as TimeSpan,
    ''' fall through to adVariant.
    ''' </summary>
    Private Shared Function AdoType(ByVal pType As Type) As ADODB.DataTypeEnum
        Select Case Type.GetTypeCode(pType)
            Case TypeCode.String, TypeCode.Char : Return ADODB.DataTypeEnum.adVarWChar
            Case TypeCode.Int32 : Return ADODB.DataTypeEnum.adInteger
            Case TypeCode.Int16 : Return ADODB.DataTypeEnum.adSmallInt
            Case TypeCode.Int64 : Return ADODB.DataTypeEnum.adBigInt
            Case TypeCode.Byte : Return ADODB.DataTypeEnum.adUnsignedTinyInt
            Case TypeCode.Decimal : Return ADODB.DataTypeEnum.adCurrency
            Case TypeCode.Double : Return ADODB.DataTypeEnum.adDouble
            Case TypeCode.Single : Return ADODB.DataTypeEnum.adSingle
            Case TypeCode.DateTime : Return ADODB.DataTypeEnum.adDate
            Case TypeCode.Boolean : Return ADODB.DataTypeEnum.adBoolean
        End Select
        ' Guid and byte arrays have TypeCode Object, so they are checked after the Select.
        If pType Is GetType(Guid) Then Return ADODB.DataTypeEnum.adGUID
        If pType Is GetType(Byte()) Then Return ADODB.DataTypeEnum.adLongVarBinary
        Return ADODB.DataTypeEnum.adVariant
    End Function
End Class
