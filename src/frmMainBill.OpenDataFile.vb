' Lets the user pick a SQLite bill file, opens it through ImportContext and loads its bill and
' period data into the form. The browse handler closes any earlier connection, opens the chosen
' file and may show the payment form when ProcessBillPayment reports true. It then fills
' ImportContext.BillTable, copies it row by row into the main bill grid, and reads the period data
' into two labels before CalculateBillAmounts runs. ImportContext holds the connection, tables and
' period adapter, so later code works on whatever this load left there.
Imports System.Data.SQLite
Imports DevComponents.DotNetBar.Controls
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs on the browse button. After the Try block, the year text is copied and the period items
    ''' are refilled whether or not the user confirmed a file. Any exception from any step goes to
    ''' the Catch block at the end.
    ''' </summary>
    Private Sub OpenBillFileClick(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim ofd As OpenFileDialog
        Dim reader As DataTableReader
        Dim rowIndex As Integer
        Dim adapter As SQLiteDataAdapter
        Dim ex As Exception
        Try
            ' The filter, title, default name and file-exists flag all come from resource tables.
            ' The starting folder is the application's startup path after
            ' IniFile.NormalizeFolderPath.
            ofd = OpenFileDialogFactory.Execute()
            DialogFilterSetter.Invoke(ofd, StringResourceTable.ReadString(8195))
            DialogTitleSetter.Invoke(ofd, StringResourceTable.ReadString(8278))
            DialogFileNameSetter.Invoke(ofd, StringResourceTable.ReadString(8309))
            DialogInitialDirectorySetter.Invoke(ofd, IniFile.NormalizeFolderPath(StartupPathGetter.Invoke()))
            DialogCheckFileExistsSetter.Invoke(ofd, EmbeddedResource.ReadInt32(5660) <> 0)

            Dim grid As DataGridViewX
            Dim periodTable As DataTable

            ' Loading happens only when the dialog result equals the resource value. Otherwise the
            ' code jumps straight to the year and period refresh after this block.
            If CommonDialogShower.Invoke(ofd) = EmbeddedResource.ReadInt32(5664) Then
                FormRefresher.Invoke(Me)
                ControlTextSetter.Invoke(txtFileName, DialogFileNameGetter.Invoke(ofd))

                ' The Boolean is turned into 1 or 0 so it can be compared with a resource integer.
                ' When it matches, the earlier connection is closed and disposed before
                ' OpenDatabase replaces it.
                If If(ConnectionAssignedChecker.Execute(ImportContext.Connection), 1, 0) = EmbeddedResource.ReadInt32(5668) Then
                    ConnectionCloser.Invoke(ImportContext.Connection)
                    ConnectionDisposer.Invoke(ImportContext.Connection)
                End If

                ' The path comes from the dialog, the same value just shown in txtFileName.
                ImportContext.OpenDatabase(DialogFileNameGetter.Invoke(ofd))

                ' Opens the connection only when its state equals the resource value, so one
                ' already in another state is left as it is.
                If ConnectionStateGetter.Invoke(ImportContext.Connection) = EmbeddedResource.ReadInt32(5672) Then ConnectionOpener.Invoke(ImportContext.Connection)

                ' The payment form is shown modally only when ProcessBillPayment returns true.
                ' Pending events are then processed before the bill data is read.
                If ProcessBillPayment() Then
                    ModalFormShower.Invoke(ApplicationHost.Forms.PaymentForm)
                    PendingEventsProcessor.Execute()
                End If

                ' A new table is made for each load, so no rows from a file loaded earlier stay in
                ' BillTable.
                ImportContext.BillTable = DataTableFactory.Create()
                adapter = DataAdapterFactory.Execute(StringResourceTable.ReadString(8314), ImportContext.Connection)

                Try
                    DataTableFiller.Invoke(adapter, ImportContext.BillTable)
                Finally
                    ' The Finally block disposes the adapter even when the fill throws. The null
                    ' test is turned into 1 or 0 and compared with a resource value, as at the
                    ' connection check.
                    If If(adapter Is Nothing, 1, 0) = EmbeddedResource.ReadInt32(5676) Then AdapterDisposer.Invoke(adapter)
                End Try

                ' The grid is emptied first, so only this file's rows remain after the rows below
                ' are added.
                GridRowsClearer.Invoke(GridRowsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)))

                reader = TableReaderFactory.Invoke(ImportContext.BillTable)
                ' The row counter's start value, like every column index in the loop, comes from
                ' EmbeddedResource, not from literals.
                rowIndex = EmbeddedResource.ReadInt32(5680)

                If TableReaderRowsCheck.Invoke(reader) Then
                    ' Every grid row is created at once, one per row in BillTable. The loop then
                    ' writes into these rows by rowIndex instead of adding rows. When the table is
                    ' empty, nothing is added and the grid stays cleared.
                    RowsAdder.Invoke(GridRowsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), DataRowCountGetter.Invoke(DataTableRowsAccessor.Invoke(ImportContext.BillTable)))

                    ' Each pass reads one record from the reader over BillTable and fills the
                    ' cells of the grid row at rowIndex.
                    While TableReaderAdvance.Invoke(reader)
                        grid = MainBillGridAccessor.Invoke(Me)
                        ' The grid is fetched again on each pass. The first field goes in as plain
                        ' text, and the next field is trimmed before it is stored.
                        CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5684)), ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4732))))
                        CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5688)), TextTrimmer.Invoke(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4757)))))
                        ' Most fields go through NumericTextFormatter with one of two resource strings before
                        ' ValueTextFormatter. Each column keeps its own pairing, so moving a field means
                        ' moving its string too.
                        CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5692)), ObjectToStringConverter.Invoke(NumericTextFormatter.Execute(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4770))), StringResourceTable.ReadString(5599))))
                        CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5696)), ObjectToStringConverter.Invoke(NumericTextFormatter.Execute(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4787))), StringResourceTable.ReadString(8357))))
                        CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5700)), ObjectToStringConverter.Invoke(NumericTextFormatter.Execute(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4814))), StringResourceTable.ReadString(8357))))
                        CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5704)), ObjectToStringConverter.Invoke(NumericTextFormatter.Execute(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4837))), StringResourceTable.ReadString(5599))))

                        ' The field is turned into an integer and compared with a resource value.
                        ' Each branch writes a Boolean from its own resource flag into the cell at
                        ' its own resource column index.
                        If TextToIntegerConverter.Execute(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4862)))) = EmbeddedResource.ReadInt32(5708) Then
                            CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5712)), EmbeddedResource.ReadInt32(5716) <> 0)
                        Else
                            CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5720)), EmbeddedResource.ReadInt32(5724) <> 0)
                        End If

                        ' Like the fields above, this one is formatted through
                        ' NumericTextFormatter with one of the two resource strings.
                        CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5728)), ObjectToStringConverter.Invoke(NumericTextFormatter.Execute(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4891))), StringResourceTable.ReadString(8357))))
                        CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5732)), ObjectToStringConverter.Invoke(NumericTextFormatter.Execute(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4912))), StringResourceTable.ReadString(8357))))
                        CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5736)), ObjectToStringConverter.Invoke(NumericTextFormatter.Execute(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4929))), StringResourceTable.ReadString(5599))))

                        ' A second integer field picks between two Boolean cell writes, in the
                        ' same way as the earlier branch.
                        If TextToIntegerConverter.Execute(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4948)))) = EmbeddedResource.ReadInt32(5740) Then
                            CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5744)), EmbeddedResource.ReadInt32(5748) <> 0)
                        Else
                            CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5752)), EmbeddedResource.ReadInt32(5756) <> 0)
                        End If

                        CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5760)), ObjectToStringConverter.Invoke(NumericTextFormatter.Execute(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4971))), StringResourceTable.ReadString(5599))))
                        CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5764)), ObjectToStringConverter.Invoke(NumericTextFormatter.Execute(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4980))), StringResourceTable.ReadString(5599))))
                        CellValueSetter.Invoke(GridCellByIndexGetter.Invoke(GridRowCellsAccessor.Invoke(GridRowByIndexGetter.Invoke(GridRowsAccessor.Invoke(grid), rowIndex)), EmbeddedResource.ReadInt32(5768)), ObjectToStringConverter.Invoke(NumericTextFormatter.Execute(ObjectToStringConverter.Invoke(TableReaderFieldReader.Invoke(reader, StringResourceTable.ReadString(4989))), StringResourceTable.ReadString(5599))))
                        ' The step is also read from EmbeddedResource. With rows pre-created from
                        ' the same table's row count, the counter must stay inside the rows added
                        ' above.
                        rowIndex += EmbeddedResource.ReadInt32(5772)
                    End While
                End If

                ' Closing the reader releases only the reader over the in-memory table. The
                ' connection stays open for the period query.
                TableReaderCloser.Invoke(reader)

                ' The connection state is checked again before the second query, in the same way
                ' as the check after OpenDatabase.
                If ConnectionStateGetter.Invoke(ImportContext.Connection) = EmbeddedResource.ReadInt32(5776) Then ConnectionOpener.Invoke(ImportContext.Connection)

                ' The period adapter and dataset are stored on ImportContext rather than in
                ' locals, so the data stays there after this handler ends.
                ImportContext.PeriodAdapter = DataAdapterFactory.Execute(StringResourceTable.ReadString(8386), ImportContext.Connection)
                ImportContext.PeriodData = DataSetFactory.Execute()
                DataSetFiller.Invoke(ImportContext.PeriodAdapter, ImportContext.PeriodData)

                ' A table is taken by resource index from PeriodData. The two labels then read
                ' named fields from rows picked by resource indexes. If the table has too few
                ' rows, the exception ends up in the Catch block.
                periodTable = DataTableByIndexGetter.Invoke(DataSetTablesAccessor.Invoke(ImportContext.PeriodData), EmbeddedResource.ReadInt32(5780))
                ControlTextSetter.Invoke(Label2, TwoStringConcatenator.Invoke("", ObjectToStringConverter.Invoke(DataRowFieldGetter.Invoke(DataRowByIndexGetter.Invoke(DataTableRowsAccessor.Invoke(periodTable), EmbeddedResource.ReadInt32(5784)), StringResourceTable.ReadString(8429)))))
                ControlTextSetter.Invoke(Label5, TwoStringConcatenator.Invoke("", ObjectToStringConverter.Invoke(DataRowFieldGetter.Invoke(DataRowByIndexGetter.Invoke(DataTableRowsAccessor.Invoke(periodTable), EmbeddedResource.ReadInt32(5788)), StringResourceTable.ReadString(8448)))))

                ' Only the adapter is disposed here. PeriodData stays on ImportContext.
                ObjectDisposer.Invoke(ImportContext.PeriodAdapter)
                ' Amounts are computed only after the grid and labels hold the new file's data.
                CalculateBillAmounts()
            End If

            ' This also runs when the dialog is cancelled, so the year box and period list are
            ' refreshed either way.
            ControlTextCopier.Invoke(txtYear, cmbYear)
            FillPeriodItems()
            FormRefresher.Invoke(Me)
        Catch exc As Exception
            ' The exception is passed on before the message box is shown. After that, ProjectErrorClearer
            ' runs instead of the exception being rethrown.
            ProjectErrorSetter.Execute(exc)
            ex = exc
            ' The exception message is shown with a title, buttons and icon taken from resource
            ' values.
            MessageBoxService.Show(ExceptionMessageGetter.Invoke(ex), StringResourceTable.ReadString(6475), CType(EmbeddedResource.ReadInt32(5792), MessageBoxButtons), CType(EmbeddedResource.ReadInt32(5796), MessageBoxIcon))
            ProjectErrorClearer.Execute()
        End Try
    End Sub
End Class
