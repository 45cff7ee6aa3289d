' Lets the user pick a bill file, opens it as an SQLite database through the shared ImportContext,
' and copies every row of one query into the dgvData grid. The query text, column names, cell
' indexes and number formats all come from StringResourceTable and EmbeddedResource lookups, so
' the grid layout depends on those tables matching each other. ImportContext keeps the connection
' and the filled DataTable after the handler returns. Once the grid is loaded, FillPeriodItems and
' then CalculateBillAmounts rebuild the values that depend on it.
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SQLite
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ImportBillFileClick(sender As Object, e As EventArgs) Handles itemTransfer.Click
        Try
            Dim file = New OpenFileDialog()
            With file
                .Filter = "JSON|*.json"
                .Title = "اختار الملف"
                .FileName = StringResourceTable.ReadString(8309)
                .InitialDirectory = IniFile.NormalizeFolderPath(Application.StartupPath)
                .CheckFileExists = True
            End With
            If file.ShowDialog() = DialogResult.OK Then
                Me.Refresh()
                txtFileName.Text = file.FileName
                ' Any connection from an earlier import is closed and disposed first, so that file
                ' is released before OpenDatabase replaces the connection.
                If Not IsNothing(ImportContext.Connection) Then
                    ImportContext.Connection.Close()
                    ImportContext.Connection.Dispose()
                End If
                ImportContext.OpenDatabase(file.FileName)
                ' The connection is opened only when it is closed, so a connection that
                ' OpenDatabase already opened is left as it is.
                If ImportContext.Connection.State = ConnectionState.Closed Then ImportContext.Connection.Open()
                ' A new table is needed on each import because Fill appends to an existing table,
                ' so old rows would otherwise pile up.
                ImportContext.Table = New DataTable()
                Using adapter As New SQLiteDataAdapter(StringResourceTable.ReadString(8314), ImportContext.Connection)
                    Dim count As Integer = adapter.Fill(ImportContext.Table)
                End Using
                dgvData.Rows.Clear()
                ' The reader walks the in-memory table, not the database, so its rows match
                ' ImportContext.Table.Rows one for one.
                Dim reader = ImportContext.Table.CreateDataReader()
                Dim rowIndex As Integer = 0
                If reader.HasRows Then
                    ' All grid rows are added up front so rowIndex can address them directly; with
                    ' 3 table rows, rows 0 to 2 are created and filled in order.
                    dgvData.Rows.Add(ImportContext.Table.Rows.Count)
                    While reader.Read()
                        With dgvData
                            .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5536)).Value = reader(StringResourceTable.ReadString(4732)).ToString()
                            .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5540)).Value = Trim(reader(StringResourceTable.ReadString(4757)).ToString())
                            ' Val reads only the leading number, so "12abc" becomes 12 and blank
                            ' text becomes 0 before formatting.
                            .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5544)).Value = Format(Val(reader(StringResourceTable.ReadString(4770)).ToString()), StringResourceTable.ReadString(5599))
                            .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5548)).Value = Format(Val(reader(StringResourceTable.ReadString(4787)).ToString()), StringResourceTable.ReadString(8357))
                            .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5552)).Value = Format(Val(reader(StringResourceTable.ReadString(4814)).ToString()), StringResourceTable.ReadString(8357))
                            .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5556)).Value = Format(Val(reader(StringResourceTable.ReadString(4837)).ToString()), StringResourceTable.ReadString(5599))
                            ' CInt throws on non-numeric text, which sends the whole import to the
                            ' Catch block with the grid partly filled.
                            If CInt(reader(StringResourceTable.ReadString(4862)).ToString()) = EmbeddedResource.ReadInt32(5560) Then
                                .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5564)).Value = True
                            Else
                                .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5572)).Value = False
                            End If
                            .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5580)).Value = Format(Val(reader(StringResourceTable.ReadString(4891)).ToString()), StringResourceTable.ReadString(8357))
                            .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5584)).Value = Format(Val(reader(StringResourceTable.ReadString(4912)).ToString()), StringResourceTable.ReadString(8357))
                            .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5588)).Value = Format(Val(reader(StringResourceTable.ReadString(4929)).ToString()), StringResourceTable.ReadString(5599))
                            If CInt(reader(StringResourceTable.ReadString(4948)).ToString()) = EmbeddedResource.ReadInt32(5592) Then
                                .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5596)).Value = True
                            Else
                                .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5604)).Value = False
                            End If
                            .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5612)).Value = Format(Val(reader(StringResourceTable.ReadString(4971)).ToString()), StringResourceTable.ReadString(5599))
                            .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5616)).Value = Format(Val(reader(StringResourceTable.ReadString(4980)).ToString()), StringResourceTable.ReadString(5599))
                            .Rows(rowIndex).Cells(EmbeddedResource.ReadInt32(5620)).Value = Format(Val(reader(StringResourceTable.ReadString(4989)).ToString()), StringResourceTable.ReadString(5599))
                        End With
                        rowIndex += 1
                    End While
                End If
                reader.Close()
                ' CalculateBillAmounts runs after FillPeriodItems and after every grid row is set,
                ' since it works from the loaded values.
                FillPeriodItems()
                CalculateBillAmounts()
            End If
            ' These two steps also run when the dialog is cancelled, so the tab switch and period
            ' refresh happen either way.
            SuperTabControl1.SelectedTab = SuperTabItem1
            FillPeriodItems()
        Catch ex As Exception
            ' Every failure, whether from the file, the query or a conversion, ends here as a
            ' message box, and the grid is left as far as it got.
            Dim dlg = MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
