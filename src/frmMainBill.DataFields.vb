' Adds missing columns to a SQLite table, fills them, and reports whether anything changed.
' ProcessBillPayment runs five check-add-fill steps. Each step calls CheckFieldExist to read the
' table's columns, then AddField and UpdateDataField to run SQL text taken from resource strings.
' The helpers share the form's SQL-text, adapter, table and command fields and one ImportContext
' connection, which they open when closed and close before returning. A label click also opens a
' calculator dialog.
Imports System.Data.SQLite
Imports DevExpress.XtraEditors
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns True when at least one column was missing and got added and filled, and False when
    ''' every column already exists, so running it again changes nothing.
    ''' </summary>
    Private Function ProcessBillPayment() As Boolean

        ' Once any block sets this to True, a later block that fails or is skipped does not reset
        ' it.
        Dim result As Boolean = False

        Try

            ' Each block checks for the column before adding it, so a repeat run skips that
            ' column. The values are filled in only after the add statement has succeeded.
            If CheckFieldExist(StringResourceTable.ReadString(8465), StringResourceTable.ReadString(4971)) = False Then
                strSqlCmd = StringResourceTable.ReadString(8480)
                If AddField(strSqlCmd) AndAlso UpdateDataField(StringResourceTable.ReadString(8563)) Then result = True
            End If

            If CheckFieldExist(StringResourceTable.ReadString(8465), StringResourceTable.ReadString(4980)) = False Then
                strSqlCmd = StringResourceTable.ReadString(8630)
                If AddField(strSqlCmd) AndAlso UpdateDataField(StringResourceTable.ReadString(8713)) Then result = True
            End If

            If CheckFieldExist(StringResourceTable.ReadString(8465), StringResourceTable.ReadString(4989)) = False Then
                strSqlCmd = StringResourceTable.ReadString(8780)
                If AddField(strSqlCmd) AndAlso UpdateDataField(StringResourceTable.ReadString(8863)) Then result = True
            End If

            If CheckFieldExist(StringResourceTable.ReadString(8465), StringResourceTable.ReadString(4948)) = False Then
                strSqlCmd = StringResourceTable.ReadString(8930)
                If AddField(strSqlCmd) AndAlso UpdateDataField(StringResourceTable.ReadString(9033)) Then result = True
            End If

            If CheckFieldExist(StringResourceTable.ReadString(8465), StringResourceTable.ReadString(4862)) = False Then
                strSqlCmd = StringResourceTable.ReadString(9106)
                If AddField(strSqlCmd) AndAlso UpdateDataField(StringResourceTable.ReadString(9215)) Then result = True
            End If

        Catch ex As Exception

            ' Errors thrown by CheckFieldExist land here, because AddField and UpdateDataField
            ' catch their own. If the third check throws, the fourth and fifth blocks never run,
            ' and the result reflects only the first two.
            XtraMessageBox.Show(ex.Message, StringResourceTable.ReadString(6475), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Return result

    End Function


    Public Function CheckFieldExist(ByVal tblName As String, ByVal fldName As String) As Boolean
        Dim fieldExists As Boolean

        If ImportContext.Connection.State = ConnectionState.Closed Then
            ImportContext.Connection.Open()
        End If

        dtTable = New DataTable()
        ' The table name is appended unchanged to a resource-string prefix, and only the column
        ' schema of the filled result is used, not its rows.
        strSqlCmd = StringResourceTable.ReadString(9294) & tblName

        sqlAdapter = New SQLiteDataAdapter(strSqlCmd, ImportContext.Connection)

        sqlAdapter.Fill(dtTable)

        ' IndexOf returns -1 when no column has that name, and only that case is reported as
        ' missing.
        Dim colIndex As Integer = dtTable.Columns.IndexOf(fldName)

        If colIndex = -1 Then
            fieldExists = False
        Else
            fieldExists = True
        End If

        dtTable.Dispose()
        ' The connection is closed even if it was open on entry, so callers cannot rely on it
        ' staying open.
        ImportContext.Connection.Close()

        Return fieldExists

    End Function

    Public Function AddField(ByVal sql As String) As Boolean
        Try
            If ImportContext.Connection.State = ConnectionState.Closed Then
                ImportContext.Connection.Open()
            End If

            sqlCommand = New SQLiteCommand(sql, ImportContext.Connection)

            ' Errors are shown to the user and not rethrown; the caller learns of a failure from
            ' the False result.
            Dim affected As Integer = sqlCommand.ExecuteNonQuery()
            ImportContext.Connection.Close()
            ' True means the statement ran without an exception. The affected-row count is
            ' ignored, so a schema change that reports zero rows still counts as success.
            Return True

        Catch ex As Exception

            XtraMessageBox.Show(ex.Message, StringResourceTable.ReadString(6475), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Follows the same open, run, close pattern as AddField and is used for the fill that follows
    ''' a successful add.
    ''' </summary>
    Public Function UpdateDataField(ByVal sql As String) As Boolean
        Try
            If ImportContext.Connection.State = ConnectionState.Closed Then
                ImportContext.Connection.Open()
            End If

            sqlCommand = New SQLiteCommand(sql, ImportContext.Connection)

            Dim affected As Integer = sqlCommand.ExecuteNonQuery()
            ImportContext.Connection.Close()
            Return True

        Catch ex As Exception

            XtraMessageBox.Show(ex.Message, StringResourceTable.ReadString(6475), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        Return False
    End Function

    Private Sub OpenCalculator(ByVal sender As Object, ByVal e As EventArgs) Handles LabelItem3.Click
        ' Shows the default calculator form modally, which blocks this form until the calculator
        ' closes.
        Dim result As DialogResult = My.Forms.frmCalculator.ShowDialog()
    End Sub
End Class
