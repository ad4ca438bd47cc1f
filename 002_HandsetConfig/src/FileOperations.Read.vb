''' <summary>
''' The read half of FileOperations, the inverse of SaveConfigToXML. HandsetImport compiles this file
''' too: everything that touches HandsetConfig's form is in FillFormFromXML, which only HandsetConfig
''' implements (FileOperations.Form.vb).
''' </summary>
Partial Public Class FileOperations

    ''' <summary>
    ''' Raised by ReadConfigFromXML on the calling thread once the file is read.
    ''' </summary>
    Public Event XMLFileReadReady(Serialnumber As String, KX1 As KX1, KX2 As KX2, KX3 As KX3, KX4 As KX4, KX5 As KX5, KX6 As KX6, KX7 As KX7, KXP1 As KXP1, KXP7 As KXP7, KXP13 As KXP13, KXS As KXS, KXF As KXF, KXVC As KXVC)

    Partial Private Sub FillFormFromXML(Row As DataRow)
    End Sub

    ''' <summary>
    ''' Reads a file written by SaveConfigToXML: a "ShaloshConfigData" record whose block columns hold
    ''' the stored command texts. Returns False when the file cannot be read or holds no record.
    ''' </summary>
    Public Function ReadConfigFromXML(Filename As String) As Boolean
        Dim CD As New DataSet
        Try
            CD.ReadXml(Filename)
        Catch ex As Exception
            Return False
        End Try
        If Not CD.Tables.Contains("ShaloshConfigData") OrElse CD.Tables("ShaloshConfigData").Rows.Count = 0 Then
            Return False
        End If

        Dim Row As DataRow = CD.Tables("ShaloshConfigData").Rows(0)
        Dim Parser As New ParseIncommingKXData
        Dim X As MainForm.ConfigReplyType = MainForm.ConfigReplyType.XMLFile

        RaiseEvent XMLFileReadReady(Cell(Row, "SerialNumber"), Parser.SplitKX1(Cell(Row, "KX1"), X), Parser.SplitKX2(Cell(Row, "KX2"), X),
                                    Parser.SplitKX3(Cell(Row, "KX3"), X), Parser.SplitKX4(Cell(Row, "KX4"), X), Parser.SplitKX5(Cell(Row, "KX5"), X),
                                    Parser.SplitKX6(Cell(Row, "KX6"), X), Parser.SplitKX7(Cell(Row, "KX7"), X), Parser.SplitKXP1(Cell(Row, "KXP1"), X),
                                    Parser.SplitKXP7(Cell(Row, "KXP7"), X), Parser.SplitKXP13(Cell(Row, "KXP13"), X), Parser.SplitKXS(Cell(Row, "KXS"), X),
                                    Parser.SplitKXF(Cell(Row, "KXF"), X), Parser.SplitKXVC(Cell(Row, "KXVC"), X))
        FillFormFromXML(Row)
        Return True
    End Function

    ''' <summary>
    ''' The text of a column, or "" when the file lacks the column or leaves it empty.
    ''' </summary>
    Private Shared Function Cell(Row As DataRow, Column As String) As String
        If Row.Table.Columns.Contains(Column) AndAlso Not IsDBNull(Row(Column)) Then
            Return CStr(Row(Column))
        End If
        Return ""
    End Function

End Class
