Imports MySql.Data.MySqlClient
''' <summary>
''' Runs SQL whose values are bound as parameters: @p0, @p1 ... take pValues in the order given.
''' Both use the shared connection adocn, reopened when something has closed it.
''' </summary>
Module ParamSql
    Function GetTableP(ByVal pSql As String, ByVal ParamArray pValues() As Object) As DataTable
        Dim dt As New DataTable
        Using adp As New MySqlDataAdapter(NewCommandP(pSql, pValues))
            adp.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Like objFun.SaveStrSqlFun: returns "" when the statement ran, otherwise the error text.
    ''' </summary>
    Function SaveSqlP(ByVal pSql As String, ByVal ParamArray pValues() As Object) As String
        Try
            Using cmd As MySqlCommand = NewCommandP(pSql, pValues)
                cmd.ExecuteNonQuery()
            End Using
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Selects the item of a DataTable-bound combo whose value is pValue, or none for a null. The
    ''' value is first converted to the type of the combo's value column: Mono's ComboBox matches
    ''' SelectedValue by Equals, so a Decimal 5 read from one table misses an Int32 5 from another.
    ''' </summary>
    Sub SelectComboValue(ByVal pCombo As ComboBox, ByVal pValue As Object)
        Dim dt As DataTable = pCombo.DataSource
        pCombo.SelectedIndex = -1
        If Not IsDBNull(pValue) Then pCombo.SelectedValue = Convert.ChangeType(pValue, dt.Columns(pCombo.ValueMember).DataType)
    End Sub

    Private Function NewCommandP(ByVal pSql As String, ByVal pValues() As Object) As MySqlCommand
        If adocn.State = ConnectionState.Closed Then adocn.Open()
        Dim cmd As New MySqlCommand(pSql, adocn)
        For i = 0 To pValues.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, pValues(i))
        Next
        Return cmd
    End Function
End Module
