' Builds the bill form's charge grid in one pass. The form is refreshed and the grid's columns
' cleared, grid-wide behaviour and styles are applied, and then twenty columns are created, put
' into an array at stored slots, added in one call and configured one at a time. Every flag, size,
' alignment, index and bound comes from an EmbeddedResource read, and every caption or name comes
' from StringResourceTable, except for three price captions and four switches taken from
' SettingsModule.Settings. Columns are reached in two ways, through the local variables and by
' grid index after the add, so the slots stored for the array and the indexes read later must
' agree.
Imports DevComponents.DotNetBar.Controls
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the charges grid from nothing. FormRefresher.Invoke(Me) runs before the grid is
    ''' touched, and GridColumnsClearer runs on the column collection before any column is added
    ''' to it.
    ''' </summary>
    Private Sub InitializeBillGrid()
        FormRefresher.Invoke(Me)
        ' If this clear is removed, nothing else in the method empties the collection, so columns
        ' from an earlier call would still be present when the new twenty are added.
        GridColumnsClearer.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)))

        ' The grid is fetched once here. Later lines call MainBillGridAccessor.Invoke(Me) again, and
        ' those calls must return this same grid for the settings to reach the added columns.
        Dim grid As DataGridViewX = MainBillGridAccessor.Invoke(Me)
        ' Each Boolean option is stored as a 32-bit integer and turned into True or False by
        ' comparing it with zero: any nonzero value, such as 1 or -1, gives True, and only 0 gives
        ' False. Every flag in this method follows the same pattern.
        GridAllowUserToAddRowsSetter.Invoke(grid, EmbeddedResource.ReadInt32(3080) <> 0)
        GridAllowUserToDeleteRowsSetter.Invoke(grid, EmbeddedResource.ReadInt32(3084) <> 0)
        GridAllowUserToResizeRowsSetter.Invoke(grid, EmbeddedResource.ReadInt32(3088) <> 0)
        GridMultiSelectSetter.Invoke(grid, EmbeddedResource.ReadInt32(3092) <> 0)
        GridColumnHeadersVisibleSetter.Invoke(grid, EmbeddedResource.ReadInt32(3096) <> 0)
        ' CType to an enum type does not check that the stored integer names a defined
        ' DataGridViewSelectionMode member, so the stored number must be one the grid accepts; the
        ' same holds for every alignment, wrap mode and autosize value cast below.
        GridSelectionModeSetter.Invoke(grid, CType(EmbeddedResource.ReadInt32(3100), DataGridViewSelectionMode))
        GridRowHeadersVisibleSetter.Invoke(grid, EmbeddedResource.ReadInt32(3104) <> 0)
        ' The grid font and the header font use the same family string 1179 but separate size
        ' reads, 3108 here and 3128 for the header, so the two sizes can differ, but changing the
        ' family means changing both calls.
        GridFontSetter.Invoke(grid, FontFactory.Create(StringResourceTable.ReadString(1179), EmbeddedResource.ReadSingle(3108)))
        ' Height and minimum height go on the row template, which DataGridView copies for rows
        ' added afterwards; rows already in the grid keep their own heights.
        RowHeightSetter.Invoke(GridRowTemplateAccessor.Invoke(grid), EmbeddedResource.ReadInt32(3112))
        RowMinimumHeightSetter.Invoke(GridRowTemplateAccessor.Invoke(grid), EmbeddedResource.ReadInt32(3116))
        GridColumnHeadersHeightSetter.Invoke(grid, EmbeddedResource.ReadInt32(3120))
        GridAutoSizeColumnsModeSetter.Invoke(grid, CType(EmbeddedResource.ReadInt32(3124), DataGridViewAutoSizeColumnsMode))
        ' The alternating-row back colour and the three header settings each come from a factory
        ' call rather than from a stored value.
        CellStyleBackColorSetter.Invoke(GridAlternatingRowsStyleAccessor.Invoke(grid), ControlLightColorFactory.Create())
        ' The header style is fetched once into a local, so its back colour, text colour and font
        ' all land on the same style object.
        Dim headerStyle As DataGridViewCellStyle = GridColumnHeadersStyleAccessor.Invoke(grid)
        CellStyleBackColorSetter.Invoke(headerStyle, ControlColorFactory.Create())
        CellStyleForeColorSetter.Invoke(headerStyle, ControlTextColorFactory.Create())
        CellStyleFontSetter.Invoke(headerStyle, FontFactory.Create(StringResourceTable.ReadString(1179), EmbeddedResource.ReadSingle(3128)))
        ' Color.Empty goes to the selection back colour of the grid-wide cell style. No other
        ' property of that style is set here, and the per-column default styles below only change
        ' alignment, wrap mode and format.
        CellStyleSelectionBackColorSetter.Invoke(GridCellStyleAccessor.Invoke(grid), Color.Empty)

        ' All columns are created before any is configured: three text-box, seven double-input,
        ' four integer-input, three check-box and three button columns.
        Dim colName As DataGridViewTextBoxColumn = TextBoxColumnFactory.Create()
        Dim colLevelPrice As DataGridViewTextBoxColumn = TextBoxColumnFactory.Create()
        Dim colPrice As DataGridViewDoubleInputColumn = DoubleInputColumnFactory.Create()
        Dim colQty As DataGridViewIntegerInputColumn = IntegerInputColumnFactory.Create()
        Dim colActualMax As DataGridViewIntegerInputColumn = IntegerInputColumnFactory.Create()
        Dim colActualQty As DataGridViewDoubleInputColumn = DoubleInputColumnFactory.Create()
        Dim colActual As DataGridViewCheckBoxColumn = CheckBoxColumnFactory.Create()
        Dim colValid As DataGridViewIntegerInputColumn = IntegerInputColumnFactory.Create()
        Dim colTotalQty As DataGridViewIntegerInputColumn = IntegerInputColumnFactory.Create()
        Dim colSubTotal As DataGridViewDoubleInputColumn = DoubleInputColumnFactory.Create()
        Dim colCanEdit As DataGridViewCheckBoxColumn = CheckBoxColumnFactory.Create()
        Dim colMinPrice As DataGridViewDoubleInputColumn = DoubleInputColumnFactory.Create()
        Dim colMaxPrice As DataGridViewDoubleInputColumn = DoubleInputColumnFactory.Create()
        Dim colDiscountPrice As DataGridViewDoubleInputColumn = DoubleInputColumnFactory.Create()
        Dim colExtra As DataGridViewDoubleInputColumn = DoubleInputColumnFactory.Create()
        Dim colOrderReturn As DataGridViewCheckBoxColumn = CheckBoxColumnFactory.Create()
        Dim colFacilityId As DataGridViewTextBoxColumn = TextBoxColumnFactory.Create()
        Dim colEdit As DataGridViewButtonXColumn = ButtonXColumnFactory.Create()
        Dim colProperty As DataGridViewButtonXColumn = ButtonXColumnFactory.Create()
        Dim colDelete As DataGridViewButtonXColumn = ButtonXColumnFactory.Create()

        Dim gridColumns As DataGridViewColumnCollection = GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me))
        ' The array length comes from the read at 3132, and each column's slot comes from its own
        ' read. A slot equal to or above the length throws IndexOutOfRangeException at that
        ' assignment. Two reads giving the same slot leave only the later column in the array, and
        ' any slot no column lands in stays Nothing when the array is passed on. For example, with
        ' a length of 20 and slots 0 to 19 each used once, every column is placed exactly once.
        Dim columns As DataGridViewColumn() = ColumnArrayFactory.NewArray(EmbeddedResource.ReadInt32(3132))
        columns(EmbeddedResource.ReadInt32(3136)) = colName
        columns(EmbeddedResource.ReadInt32(3140)) = colLevelPrice
        columns(EmbeddedResource.ReadInt32(3144)) = colPrice
        columns(EmbeddedResource.ReadInt32(3148)) = colQty
        columns(EmbeddedResource.ReadInt32(3152)) = colActualMax
        columns(EmbeddedResource.ReadInt32(3156)) = colActualQty
        columns(EmbeddedResource.ReadInt32(3160)) = colActual
        columns(EmbeddedResource.ReadInt32(3164)) = colValid
        columns(EmbeddedResource.ReadInt32(3168)) = colTotalQty
        columns(EmbeddedResource.ReadInt32(3172)) = colSubTotal
        columns(EmbeddedResource.ReadInt32(3176)) = colCanEdit
        columns(EmbeddedResource.ReadInt32(3180)) = colMinPrice
        columns(EmbeddedResource.ReadInt32(3184)) = colMaxPrice
        columns(EmbeddedResource.ReadInt32(3188)) = colDiscountPrice
        columns(EmbeddedResource.ReadInt32(3192)) = colExtra
        columns(EmbeddedResource.ReadInt32(3196)) = colOrderReturn
        columns(EmbeddedResource.ReadInt32(3200)) = colFacilityId
        columns(EmbeddedResource.ReadInt32(3204)) = colEdit
        columns(EmbeddedResource.ReadInt32(3208)) = colProperty
        columns(EmbeddedResource.ReadInt32(3212)) = colDelete
        ' AddRange fixes each column's index by its slot in this array. The calls through
        ' GridColumnByIndexGetter below reach columns by index, not by variable. Reordering the slots
        ' therefore changes which column those calls touch.
        GridColumnsAddRangeSetter.Invoke(gridColumns, columns)

        ' colName gets only a name, a caption, a read-only flag and a header alignment; unlike
        ' most later columns, it is given no width, value type or default-cell alignment here.
        ColumnNameSetter.Invoke(colName, StringResourceTable.ReadString(4732))
        ColumnHeaderTextSetter.Invoke(colName, StringResourceTable.ReadString(4998))
        ColumnReadOnlySetter.Invoke(colName, EmbeddedResource.ReadInt32(3216) <> 0)
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colName)), CType(EmbeddedResource.ReadInt32(3220), DataGridViewContentAlignment))

        ' colLevelPrice is a text-box column with no value type and no format set, so unlike
        ' colPrice it does not receive the shared string 5069.
        ColumnNameSetter.Invoke(colLevelPrice, StringResourceTable.ReadString(4757))
        ColumnHeaderTextSetter.Invoke(colLevelPrice, StringResourceTable.ReadString(5021))
        ColumnReadOnlySetter.Invoke(colLevelPrice, EmbeddedResource.ReadInt32(3224) <> 0)
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colLevelPrice)), CType(EmbeddedResource.ReadInt32(3228), DataGridViewContentAlignment))

        ColumnNameSetter.Invoke(colPrice, StringResourceTable.ReadString(4770))
        ColumnHeaderTextSetter.Invoke(colPrice, StringResourceTable.ReadString(5044))
        ColumnReadOnlySetter.Invoke(colPrice, EmbeddedResource.ReadInt32(3232) <> 0)
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colPrice)), CType(EmbeddedResource.ReadInt32(3236), DataGridViewContentAlignment))
        ' Two alignments are set: first the header cell's own style, then the column's default
        ' cell style, which is the one that applies to its data cells.
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colPrice), CType(EmbeddedResource.ReadInt32(3240), DataGridViewContentAlignment))
        ' The bounds come from two Double reads, and each next read starts 8 further on, matching
        ' a Double's size, whereas Int32 reads step by 4.
        DoubleMinSetter.Invoke(colPrice, EmbeddedResource.ReadDouble(3244))
        DoubleMaxSetter.Invoke(colPrice, EmbeddedResource.ReadDouble(3252))
        CellStyleWrapModeSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colPrice), CType(EmbeddedResource.ReadInt32(3260), DataGridViewTriState))
        ' The value type is built by passing a handle from DoubleTypeHandle through
        ' TypeFromHandleResolver; the other columns reuse the same resolver, with
        ' IntegerTypeHandleProvider for the integer-input columns and StringTypeHandle for
        ' colFacilityId.
        ColumnValueTypeSetter.Invoke(colPrice, TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        ' Format string 5069 is set on the column and again on the style returned by ColumnDefaultCellStyleAccessor.
        ' The price, minimum, maximum, discount and extra columns all share it, so change them
        ' together.
        DoubleDisplayFormatSetter.Invoke(colPrice, StringResourceTable.ReadString(5069))
        CellStyleFormatSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colPrice), StringResourceTable.ReadString(5069))

        ColumnNameSetter.Invoke(colQty, StringResourceTable.ReadString(4787))
        ColumnHeaderTextSetter.Invoke(colQty, StringResourceTable.ReadString(5080))
        ColumnReadOnlySetter.Invoke(colQty, EmbeddedResource.ReadInt32(3264) <> 0)
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colQty)), CType(EmbeddedResource.ReadInt32(3268), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colQty), CType(EmbeddedResource.ReadInt32(3272), DataGridViewContentAlignment))
        ' colQty is the first column given a width and a minimum width; colActualMax, colValid and
        ' colTotalQty repeat that pair of reads, and no other column sets a width.
        ColumnWidthSetter.Invoke(colQty, EmbeddedResource.ReadInt32(3276))
        ColumnMinimumWidthSetter.Invoke(colQty, EmbeddedResource.ReadInt32(3280))
        ColumnValueTypeSetter.Invoke(colQty, TypeFromHandleResolver.Create(IntegerTypeHandleProvider.GetTypeHandle()))

        ' colActualMax follows colQty's pattern but also sets a wrap mode on its data cells.
        ColumnNameSetter.Invoke(colActualMax, StringResourceTable.ReadString(4814))
        ColumnHeaderTextSetter.Invoke(colActualMax, StringResourceTable.ReadString(5113))
        ColumnReadOnlySetter.Invoke(colActualMax, EmbeddedResource.ReadInt32(3284) <> 0)
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colActualMax)), CType(EmbeddedResource.ReadInt32(3288), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colActualMax), CType(EmbeddedResource.ReadInt32(3292), DataGridViewContentAlignment))
        ' ColumnReadOnlySetter was already called on this column above. This second call runs
        ' last, so its flag is the one left in place.
        ColumnReadOnlySetter.Invoke(colActualMax, EmbeddedResource.ReadInt32(3296) <> 0)
        CellStyleWrapModeSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colActualMax), CType(EmbeddedResource.ReadInt32(3300), DataGridViewTriState))
        ColumnWidthSetter.Invoke(colActualMax, EmbeddedResource.ReadInt32(3304))
        ColumnMinimumWidthSetter.Invoke(colActualMax, EmbeddedResource.ReadInt32(3308))
        ColumnValueTypeSetter.Invoke(colActualMax, TypeFromHandleResolver.Create(IntegerTypeHandleProvider.GetTypeHandle()))

        ' colActualQty sets its visibility before its read-only flag and bounds, and it is not
        ' given string 5069 as a display format.
        ColumnNameSetter.Invoke(colActualQty, StringResourceTable.ReadString(4837))
        ColumnHeaderTextSetter.Invoke(colActualQty, StringResourceTable.ReadString(5146))
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colActualQty)), CType(EmbeddedResource.ReadInt32(3312), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colActualQty), CType(EmbeddedResource.ReadInt32(3316), DataGridViewContentAlignment))
        ColumnVisibleSetter.Invoke(colActualQty, EmbeddedResource.ReadInt32(3320) <> 0)
        ColumnReadOnlySetter.Invoke(colActualQty, EmbeddedResource.ReadInt32(3324) <> 0)
        DoubleMinSetter.Invoke(colActualQty, EmbeddedResource.ReadDouble(3328))
        DoubleMaxSetter.Invoke(colActualQty, EmbeddedResource.ReadDouble(3336))
        ColumnValueTypeSetter.Invoke(colActualQty, TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        CellStyleWrapModeSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colActualQty), CType(EmbeddedResource.ReadInt32(3344), DataGridViewTriState))

        ' This block addresses a column by its index in the grid, so it only works after
        ' AddRange. Each index read here must match a slot used in the array above. The
        ' caption, alignment and ColumnDisplayIndexSetter value land on whichever column sits at that
        ' index.
        ColumnHeaderTextSetter.Invoke(GridColumnByIndexGetter.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), EmbeddedResource.ReadInt32(3348)), StringResourceTable.ReadString(5175))
        ColumnNameSetter.Invoke(GridColumnByIndexGetter.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), EmbeddedResource.ReadInt32(3352)), StringResourceTable.ReadString(5196))
        ' actualColumn is found by a third read, 3356, separate from the two indexes just used for
        ' the caption and the name, so those three reads may point at one column or at different
        ' ones; only the settings that follow go through this local.
        Dim actualColumn As DataGridViewColumn = GridColumnByIndexGetter.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), EmbeddedResource.ReadInt32(3356))
        ' Changing DisplayIndex moves where the column is drawn without changing its index in the
        ' collection, so later GridColumnByIndexGetter lookups still find it at the same index.
        ColumnDisplayIndexSetter.Invoke(actualColumn, EmbeddedResource.ReadInt32(3360))
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(actualColumn)), CType(EmbeddedResource.ReadInt32(3364), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(actualColumn), CType(EmbeddedResource.ReadInt32(3368), DataGridViewContentAlignment))

        ColumnNameSetter.Invoke(colValid, StringResourceTable.ReadString(4891))
        ColumnHeaderTextSetter.Invoke(colValid, StringResourceTable.ReadString(5231))
        ' ActualQuantityMode only chooses which stored flag goes to ColumnReadOnlySetter. Both
        ' branches call the same setter on the same column.
        If SettingsModule.Settings.ActualQuantityMode Then
            ColumnReadOnlySetter.Invoke(colValid, EmbeddedResource.ReadInt32(3372) <> 0)
        Else
            ColumnReadOnlySetter.Invoke(colValid, EmbeddedResource.ReadInt32(3376) <> 0)
        End If
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colValid)), CType(EmbeddedResource.ReadInt32(3380), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colValid), CType(EmbeddedResource.ReadInt32(3384), DataGridViewContentAlignment))
        ColumnWidthSetter.Invoke(colValid, EmbeddedResource.ReadInt32(3388))
        ColumnMinimumWidthSetter.Invoke(colValid, EmbeddedResource.ReadInt32(3392))
        ColumnValueTypeSetter.Invoke(colValid, TypeFromHandleResolver.Create(IntegerTypeHandleProvider.GetTypeHandle()))
        CellStyleWrapModeSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colValid), CType(EmbeddedResource.ReadInt32(3396), DataGridViewTriState))

        ' colTotalQty uses the same ActualQuantityMode switch as colValid but reads its own pair
        ' of flags, 3400 for True and 3404 for False, so the two columns can react differently to
        ' the same setting.
        ColumnNameSetter.Invoke(colTotalQty, StringResourceTable.ReadString(4912))
        ColumnHeaderTextSetter.Invoke(colTotalQty, StringResourceTable.ReadString(5266))
        If SettingsModule.Settings.ActualQuantityMode Then
            ColumnReadOnlySetter.Invoke(colTotalQty, EmbeddedResource.ReadInt32(3400) <> 0)
        Else
            ColumnReadOnlySetter.Invoke(colTotalQty, EmbeddedResource.ReadInt32(3404) <> 0)
        End If
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colTotalQty)), CType(EmbeddedResource.ReadInt32(3408), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colTotalQty), CType(EmbeddedResource.ReadInt32(3412), DataGridViewContentAlignment))
        CellStyleWrapModeSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colTotalQty), CType(EmbeddedResource.ReadInt32(3416), DataGridViewTriState))
        ColumnWidthSetter.Invoke(colTotalQty, EmbeddedResource.ReadInt32(3420))
        ColumnMinimumWidthSetter.Invoke(colTotalQty, EmbeddedResource.ReadInt32(3424))
        ColumnValueTypeSetter.Invoke(colTotalQty, TypeFromHandleResolver.Create(IntegerTypeHandleProvider.GetTypeHandle()))

        ColumnNameSetter.Invoke(colSubTotal, StringResourceTable.ReadString(4929))
        ColumnHeaderTextSetter.Invoke(colSubTotal, StringResourceTable.ReadString(5301))
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colSubTotal)), CType(EmbeddedResource.ReadInt32(3428), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colSubTotal), CType(EmbeddedResource.ReadInt32(3432), DataGridViewContentAlignment))
        ' colSubTotal sets its visibility before the read-only switch, which is the third use of
        ' ActualQuantityMode, again with its own pair of reads, 3440 and 3444.
        ColumnVisibleSetter.Invoke(colSubTotal, EmbeddedResource.ReadInt32(3436) <> 0)
        If SettingsModule.Settings.ActualQuantityMode Then
            ColumnReadOnlySetter.Invoke(colSubTotal, EmbeddedResource.ReadInt32(3440) <> 0)
        Else
            ColumnReadOnlySetter.Invoke(colSubTotal, EmbeddedResource.ReadInt32(3444) <> 0)
        End If
        ' DoubleMinSetter and DoubleMaxSetter are called again on this column after
        ' CellStyleWrapModeSetter. The later call to each setter is the one whose value remains.
        DoubleMinSetter.Invoke(colSubTotal, EmbeddedResource.ReadDouble(3448))
        DoubleMaxSetter.Invoke(colSubTotal, EmbeddedResource.ReadDouble(3456))
        CellStyleWrapModeSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colSubTotal), CType(EmbeddedResource.ReadInt32(3464), DataGridViewTriState))
        DoubleMinSetter.Invoke(colSubTotal, EmbeddedResource.ReadDouble(3468))
        DoubleMaxSetter.Invoke(colSubTotal, EmbeddedResource.ReadDouble(3476))
        ColumnValueTypeSetter.Invoke(colSubTotal, TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))

        ' A second index-based block, shaped like the first, captions and names columns found by
        ' the reads at 3484 and 3488, then keeps the column at 3492 in canEditColumn so it can be
        ' moved and aligned.
        ColumnHeaderTextSetter.Invoke(GridColumnByIndexGetter.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), EmbeddedResource.ReadInt32(3484)), StringResourceTable.ReadString(5326))
        ColumnNameSetter.Invoke(GridColumnByIndexGetter.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), EmbeddedResource.ReadInt32(3488)), StringResourceTable.ReadString(5349))
        Dim canEditColumn As DataGridViewColumn = GridColumnByIndexGetter.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), EmbeddedResource.ReadInt32(3492))
        ColumnDisplayIndexSetter.Invoke(canEditColumn, EmbeddedResource.ReadInt32(3496))
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(canEditColumn)), CType(EmbeddedResource.ReadInt32(3500), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(canEditColumn), CType(EmbeddedResource.ReadInt32(3504), DataGridViewContentAlignment))

        ColumnNameSetter.Invoke(colMinPrice, StringResourceTable.ReadString(4971))
        ' The caption is taken from SettingsModule.Settings.MinPriceCaption when this method runs,
        ' not from the string table, so a later change to that setting is not picked up until the
        ' method runs again. colMaxPrice and colDiscountPrice do the same with their own caption
        ' settings.
        ColumnHeaderTextSetter.Invoke(colMinPrice, SettingsModule.Settings.MinPriceCaption)
        ColumnReadOnlySetter.Invoke(colMinPrice, EmbeddedResource.ReadInt32(3508) <> 0)
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colMinPrice)), CType(EmbeddedResource.ReadInt32(3512), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colMinPrice), CType(EmbeddedResource.ReadInt32(3516), DataGridViewContentAlignment))
        ' Each of the three settings-captioned price columns receives only a lower bound, from its
        ' own Double read, and no DoubleMaxSetter call.
        DoubleMinSetter.Invoke(colMinPrice, EmbeddedResource.ReadDouble(3520))
        CellStyleWrapModeSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colMinPrice), CType(EmbeddedResource.ReadInt32(3528), DataGridViewTriState))
        ColumnValueTypeSetter.Invoke(colMinPrice, TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        DoubleDisplayFormatSetter.Invoke(colMinPrice, StringResourceTable.ReadString(5069))
        CellStyleFormatSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colMinPrice), StringResourceTable.ReadString(5069))

        ColumnNameSetter.Invoke(colMaxPrice, StringResourceTable.ReadString(4980))
        ColumnHeaderTextSetter.Invoke(colMaxPrice, SettingsModule.Settings.MaxPriceCaption)
        ColumnReadOnlySetter.Invoke(colMaxPrice, EmbeddedResource.ReadInt32(3532) <> 0)
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colMaxPrice)), CType(EmbeddedResource.ReadInt32(3536), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colMaxPrice), CType(EmbeddedResource.ReadInt32(3540), DataGridViewContentAlignment))
        DoubleMinSetter.Invoke(colMaxPrice, EmbeddedResource.ReadDouble(3544))
        CellStyleWrapModeSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colMaxPrice), CType(EmbeddedResource.ReadInt32(3552), DataGridViewTriState))
        ColumnValueTypeSetter.Invoke(colMaxPrice, TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        DoubleDisplayFormatSetter.Invoke(colMaxPrice, StringResourceTable.ReadString(5069))
        CellStyleFormatSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colMaxPrice), StringResourceTable.ReadString(5069))

        ColumnNameSetter.Invoke(colDiscountPrice, StringResourceTable.ReadString(4989))
        ColumnHeaderTextSetter.Invoke(colDiscountPrice, SettingsModule.Settings.DiscountPriceCaption)
        ColumnReadOnlySetter.Invoke(colDiscountPrice, EmbeddedResource.ReadInt32(3556) <> 0)
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colDiscountPrice)), CType(EmbeddedResource.ReadInt32(3560), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colDiscountPrice), CType(EmbeddedResource.ReadInt32(3564), DataGridViewContentAlignment))
        DoubleMinSetter.Invoke(colDiscountPrice, EmbeddedResource.ReadDouble(3568))
        CellStyleWrapModeSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colDiscountPrice), CType(EmbeddedResource.ReadInt32(3576), DataGridViewTriState))
        ColumnValueTypeSetter.Invoke(colDiscountPrice, TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        DoubleDisplayFormatSetter.Invoke(colDiscountPrice, StringResourceTable.ReadString(5069))
        CellStyleFormatSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colDiscountPrice), StringResourceTable.ReadString(5069))

        ' colExtra is the only double-input column that is given the shared format but no value
        ' type and no bounds.
        ColumnNameSetter.Invoke(colExtra, StringResourceTable.ReadString(5378))
        ColumnHeaderTextSetter.Invoke(colExtra, StringResourceTable.ReadString(5399))
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colExtra)), CType(EmbeddedResource.ReadInt32(3580), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colExtra), CType(EmbeddedResource.ReadInt32(3584), DataGridViewContentAlignment))
        ColumnReadOnlySetter.Invoke(colExtra, EmbeddedResource.ReadInt32(3588) <> 0)
        CellStyleWrapModeSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colExtra), CType(EmbeddedResource.ReadInt32(3592), DataGridViewTriState))
        DoubleDisplayFormatSetter.Invoke(colExtra, StringResourceTable.ReadString(5069))
        CellStyleFormatSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colExtra), StringResourceTable.ReadString(5069))

        ' colOrderReturn sets its caption before its name, the reverse of most columns, and it
        ' gets no read-only flag and no header-cell alignment.
        ColumnHeaderTextSetter.Invoke(colOrderReturn, StringResourceTable.ReadString(5424))
        ColumnNameSetter.Invoke(colOrderReturn, StringResourceTable.ReadString(5445))
        ColumnDisplayIndexSetter.Invoke(colOrderReturn, EmbeddedResource.ReadInt32(3596))
        ColumnVisibleSetter.Invoke(colOrderReturn, EmbeddedResource.ReadInt32(3600) <> 0)
        ' This column's alignment goes through ColumnDefaultCellStyleAccessor instead of ColumnDefaultCellStyleAccessor, which
        ' the other columns use.
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colOrderReturn), CType(EmbeddedResource.ReadInt32(3604), DataGridViewContentAlignment))
        ' ColumnVisibleSetter was already called on this column two lines up. This later
        ' value is the one that remains.
        ColumnVisibleSetter.Invoke(colOrderReturn, EmbeddedResource.ReadInt32(3608) <> 0)

        ' colFacilityId is the only column typed as String, and its visibility is set last, after
        ' its type.
        ColumnNameSetter.Invoke(colFacilityId, StringResourceTable.ReadString(5462))
        ' The same string 5462 is passed to both ColumnNameSetter and ColumnHeaderTextSetter for this
        ' column.
        ColumnHeaderTextSetter.Invoke(colFacilityId, StringResourceTable.ReadString(5462))
        ColumnReadOnlySetter.Invoke(colFacilityId, EmbeddedResource.ReadInt32(3612) <> 0)
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colFacilityId)), CType(EmbeddedResource.ReadInt32(3616), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colFacilityId), CType(EmbeddedResource.ReadInt32(3620), DataGridViewContentAlignment))
        ColumnValueTypeSetter.Invoke(colFacilityId, TypeFromHandleResolver.Create(StringTypeHandle.GetTypeHandle()))
        ColumnVisibleSetter.Invoke(colFacilityId, EmbeddedResource.ReadInt32(3624) <> 0)

        ' Each button column sets, in the same order, its caption, button text, name, use-text
        ' flag, display index, read-only flag, visibility and both alignments, each from its own
        ' read.
        ColumnHeaderTextSetter.Invoke(colEdit, StringResourceTable.ReadString(5481))
        ' The edit button uses one string for both ColumnHeaderTextSetter and ButtonColumnTextSetter. The
        ' property and delete buttons below pass different strings to those two calls.
        ButtonColumnTextSetter.Invoke(colEdit, StringResourceTable.ReadString(5481))
        ColumnNameSetter.Invoke(colEdit, StringResourceTable.ReadString(5496))
        ButtonColumnUseTextSetter.Invoke(colEdit, EmbeddedResource.ReadInt32(3628) <> 0)
        ColumnDisplayIndexSetter.Invoke(colEdit, EmbeddedResource.ReadInt32(3632))
        ColumnReadOnlySetter.Invoke(colEdit, EmbeddedResource.ReadInt32(3636) <> 0)
        ColumnVisibleSetter.Invoke(colEdit, EmbeddedResource.ReadInt32(3640) <> 0)
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colEdit)), CType(EmbeddedResource.ReadInt32(3644), DataGridViewContentAlignment))
        ' The button columns take their second alignment through ColumnDefaultCellStyleAccessor
        ' rather than ColumnDefaultCellStyleAccessor.
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colEdit), CType(EmbeddedResource.ReadInt32(3648), DataGridViewContentAlignment))

        ColumnHeaderTextSetter.Invoke(colProperty, StringResourceTable.ReadString(5517))
        ' The property button's label comes from 5528 while its header comes from 5517, so
        ' changing one string leaves the other as it is.
        ButtonColumnTextSetter.Invoke(colProperty, StringResourceTable.ReadString(5528))
        ColumnNameSetter.Invoke(colProperty, StringResourceTable.ReadString(5545))
        ButtonColumnUseTextSetter.Invoke(colProperty, EmbeddedResource.ReadInt32(3652) <> 0)
        ColumnDisplayIndexSetter.Invoke(colProperty, EmbeddedResource.ReadInt32(3656))
        ColumnReadOnlySetter.Invoke(colProperty, EmbeddedResource.ReadInt32(3660) <> 0)
        ColumnVisibleSetter.Invoke(colProperty, EmbeddedResource.ReadInt32(3664) <> 0)
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colProperty)), CType(EmbeddedResource.ReadInt32(3668), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colProperty), CType(EmbeddedResource.ReadInt32(3672), DataGridViewContentAlignment))

        ColumnHeaderTextSetter.Invoke(colDelete, StringResourceTable.ReadString(5564))
        ButtonColumnTextSetter.Invoke(colDelete, StringResourceTable.ReadString(5569))
        ColumnNameSetter.Invoke(colDelete, StringResourceTable.ReadString(5580))
        ButtonColumnUseTextSetter.Invoke(colDelete, EmbeddedResource.ReadInt32(3676) <> 0)
        ' The three button columns, colOrderReturn and the two columns reached by index set an
        ' explicit display index. The remaining columns take their display positions from the
        ' array order, shifted by these explicit moves.
        ColumnDisplayIndexSetter.Invoke(colDelete, EmbeddedResource.ReadInt32(3680))
        ColumnReadOnlySetter.Invoke(colDelete, EmbeddedResource.ReadInt32(3684) <> 0)
        ColumnVisibleSetter.Invoke(colDelete, EmbeddedResource.ReadInt32(3688) <> 0)
        CellStyleAlignmentSetter.Invoke(CellStyleAccessor.Invoke(HeaderCellAccessor.Invoke(colDelete)), CType(EmbeddedResource.ReadInt32(3692), DataGridViewContentAlignment))
        CellStyleAlignmentSetter.Invoke(ColumnDefaultCellStyleAccessor.Invoke(colDelete), CType(EmbeddedResource.ReadInt32(3696), DataGridViewContentAlignment))

        ' Each switch turns a Boolean setting into 1 or 0 and compares it with a stored integer.
        ' Both branches call ColumnVisibleSetter, but each reads its own column index and its own
        ' visibility flag, so the setting can change which column is affected, not only whether it
        ' shows. For example, with ExtraFlag1 True the left side is 1: if the read at 3700 gives 1
        ' the first branch runs, and if it gives 0 or any other number the Else branch runs.
        If If(SettingsModule.Settings.ExtraFlag1, 1, 0) = EmbeddedResource.ReadInt32(3700) Then
            ColumnVisibleSetter.Invoke(GridColumnByIndexGetter.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), EmbeddedResource.ReadInt32(3704)), EmbeddedResource.ReadInt32(3708) <> 0)
        Else
            ColumnVisibleSetter.Invoke(GridColumnByIndexGetter.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), EmbeddedResource.ReadInt32(3712)), EmbeddedResource.ReadInt32(3716) <> 0)
        End If
        ' ExtraFlag2 follows the same pattern with its own reads. These switches run last, so
        ' whatever visibility they set overrides any ColumnVisibleSetter call made earlier on the
        ' same column.
        If If(SettingsModule.Settings.ExtraFlag2, 1, 0) = EmbeddedResource.ReadInt32(3720) Then
            ColumnVisibleSetter.Invoke(GridColumnByIndexGetter.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), EmbeddedResource.ReadInt32(3724)), EmbeddedResource.ReadInt32(3728) <> 0)
        Else
            ColumnVisibleSetter.Invoke(GridColumnByIndexGetter.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), EmbeddedResource.ReadInt32(3732)), EmbeddedResource.ReadInt32(3736) <> 0)
        End If
        ' ExtraFlag3 runs after ExtraFlag2, so if both pick the same index, the ExtraFlag3 result
        ' is the one kept.
        If If(SettingsModule.Settings.ExtraFlag3, 1, 0) = EmbeddedResource.ReadInt32(3740) Then
            ColumnVisibleSetter.Invoke(GridColumnByIndexGetter.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), EmbeddedResource.ReadInt32(3744)), EmbeddedResource.ReadInt32(3748) <> 0)
        Else
            ColumnVisibleSetter.Invoke(GridColumnByIndexGetter.Invoke(GridColumnsAccessor.Invoke(MainBillGridAccessor.Invoke(Me)), EmbeddedResource.ReadInt32(3752)), EmbeddedResource.ReadInt32(3756) <> 0)
        End If
    End Sub

End Class
