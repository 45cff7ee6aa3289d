Imports DevComponents.DotNetBar.Controls
Imports RoomPaymentLite.Support

Partial Public Class frmMainBill
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the charges grid from nothing. InvoiceVault.Invoke(Me) runs before the grid is
    ''' touched, and GridColumnsClearer runs on the column collection before any column is added
    ''' to it.
    ''' </summary>
    Private Sub InitializeBillGrid()
        InvoiceVault.Invoke(Me)
        GridColumnsClearer.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)))

        ' The grid is fetched once here. Later lines call DepositGate.Invoke(Me) again, and
        ' those calls must return this same grid for the settings to reach the added columns.
        Dim grid As DataGridViewX = DepositGate.Invoke(Me)
        InstanceHolder141.Invoke(grid, EmbeddedResource.ReadInt32(3080) <> 0)
        LeaseGate.Invoke(grid, EmbeddedResource.ReadInt32(3084) <> 0)
        Holder56.Invoke(grid, EmbeddedResource.ReadInt32(3088) <> 0)
        InstanceHolder092.Invoke(grid, EmbeddedResource.ReadInt32(3092) <> 0)
        GridColumnHeadersVisibleSetter.Invoke(grid, EmbeddedResource.ReadInt32(3096) <> 0)
        ' CType does not check that the stored number is a defined DataGridViewSelectionMode
        ' member. Whatever value is read is passed on as is.
        GridSelectionModeSetter.Invoke(grid, CType(EmbeddedResource.ReadInt32(3100), DataGridViewSelectionMode))
        GridRowHeadersVisibleSetter.Invoke(grid, EmbeddedResource.ReadInt32(3104) <> 0)
        ' Uses the same font family string as the header font below. Only the size read from
        ' the resource differs.
        GridFontSetter.Invoke(grid, OccupancyBox.Create(StringResourceTable.ReadString(1179), EmbeddedResource.ReadSingle(3108)))
        InstanceHolder122.Invoke(Singleton51.Invoke(grid), EmbeddedResource.ReadInt32(3112))
        Holder121.Invoke(Singleton51.Invoke(grid), EmbeddedResource.ReadInt32(3116))
        Holder77.Invoke(grid, EmbeddedResource.ReadInt32(3120))
        ' CType passes the stored number through without checking it against
        ' DataGridViewAutoSizeColumnsMode.
        Singleton18.Invoke(grid, CType(EmbeddedResource.ReadInt32(3124), DataGridViewAutoSizeColumnsMode))
        MeterHolder.Invoke(Holder88.Invoke(grid), PaymentCache.Create())
        Dim headerStyle As DataGridViewCellStyle = Singleton06.Invoke(grid)
        MeterHolder.Invoke(headerStyle, BillingCache.Create())
        Singleton04.Invoke(headerStyle, AlternateBackColorFactory.Create())
        ' Same font family as the grid font, with the size read from a different offset.
        Holder82.Invoke(headerStyle, OccupancyBox.Create(StringResourceTable.ReadString(1179), EmbeddedResource.ReadSingle(3128)))
        VoucherSlot.Invoke(GridCellStyleAccessor.Invoke(grid), Color.Empty)

        ' Twenty columns are created here, and every one of them needs a slot in the array
        ' passed to AddRange.
        Dim colName As DataGridViewTextBoxColumn = WalletSlot.Create()
        Dim colLevelPrice As DataGridViewTextBoxColumn = WalletSlot.Create()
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
        Dim colFacilityId As DataGridViewTextBoxColumn = WalletSlot.Create()
        Dim colEdit As DataGridViewButtonXColumn = SingletonHolder093.Create()
        Dim colProperty As DataGridViewButtonXColumn = SingletonHolder093.Create()
        Dim colDelete As DataGridViewButtonXColumn = SingletonHolder093.Create()

        ' This is the same collection that GridColumnsClearer worked on, so the new columns
        ' replace the earlier set.
        Dim gridColumns As DataGridViewColumnCollection = InstanceHolder006.Invoke(DepositGate.Invoke(Me))
        Dim columns As DataGridViewColumn() = ColumnArrayFactory.NewArray(EmbeddedResource.ReadInt32(3132))
        ' The slot indices read here must all differ and fit inside the array from
        ' ColumnArrayFactory. Two equal indices would overwrite one column and leave another
        ' slot holding Nothing when AddRange runs.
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
        ' Holder114 below reach columns by index, not by variable. Reordering the slots
        ' therefore changes which column those calls touch.
        GridColumnsAddRangeSetter.Invoke(gridColumns, columns)

        ReservationCache.Invoke(colName, StringResourceTable.ReadString(4732))
        RoomSlot.Invoke(colName, StringResourceTable.ReadString(4998))
        InstanceHolder013.Invoke(colName, EmbeddedResource.ReadInt32(3216) <> 0)
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colName)), CType(EmbeddedResource.ReadInt32(3220), DataGridViewContentAlignment))

        ReservationCache.Invoke(colLevelPrice, StringResourceTable.ReadString(4757))
        RoomSlot.Invoke(colLevelPrice, StringResourceTable.ReadString(5021))
        InstanceHolder013.Invoke(colLevelPrice, EmbeddedResource.ReadInt32(3224) <> 0)
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colLevelPrice)), CType(EmbeddedResource.ReadInt32(3228), DataGridViewContentAlignment))

        ReservationCache.Invoke(colPrice, StringResourceTable.ReadString(4770))
        RoomSlot.Invoke(colPrice, StringResourceTable.ReadString(5044))
        InstanceHolder013.Invoke(colPrice, EmbeddedResource.ReadInt32(3232) <> 0)
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colPrice)), CType(EmbeddedResource.ReadInt32(3236), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(colPrice), CType(EmbeddedResource.ReadInt32(3240), DataGridViewContentAlignment))
        DoubleValueSetter.Invoke(colPrice, EmbeddedResource.ReadDouble(3244))
        DoubleMaxSetter.Invoke(colPrice, EmbeddedResource.ReadDouble(3252))
        Singleton07.Invoke(Holder42.Invoke(colPrice), CType(EmbeddedResource.ReadInt32(3260), DataGridViewTriState))
        ' The type comes from DoubleTypeHandle, matching the DataGridViewDoubleInputColumn
        ' this column is built from.
        InstanceHolder057.Invoke(colPrice, TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        ' Format string 5069 is set on the column and again on the style returned by Holder42.
        ' The price, minimum, maximum, discount and extra columns all share it, so change them
        ' together.
        Holder79.Invoke(colPrice, StringResourceTable.ReadString(5069))
        CellStyleFormatSetter.Invoke(Holder42.Invoke(colPrice), StringResourceTable.ReadString(5069))

        ReservationCache.Invoke(colQty, StringResourceTable.ReadString(4787))
        RoomSlot.Invoke(colQty, StringResourceTable.ReadString(5080))
        InstanceHolder013.Invoke(colQty, EmbeddedResource.ReadInt32(3264) <> 0)
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colQty)), CType(EmbeddedResource.ReadInt32(3268), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(colQty), CType(EmbeddedResource.ReadInt32(3272), DataGridViewContentAlignment))
        ColumnWidthSetter.Invoke(colQty, EmbeddedResource.ReadInt32(3276))
        ColumnMinimumWidthSetter.Invoke(colQty, EmbeddedResource.ReadInt32(3280))
        ' Quantity-type columns get the type from IntegerTypeHandleProvider, matching their
        ' DataGridViewIntegerInputColumn.
        InstanceHolder057.Invoke(colQty, TypeFromHandleResolver.Create(IntegerTypeHandleProvider.GetTypeHandle()))

        ReservationCache.Invoke(colActualMax, StringResourceTable.ReadString(4814))
        RoomSlot.Invoke(colActualMax, StringResourceTable.ReadString(5113))
        InstanceHolder013.Invoke(colActualMax, EmbeddedResource.ReadInt32(3284) <> 0)
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colActualMax)), CType(EmbeddedResource.ReadInt32(3288), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(colActualMax), CType(EmbeddedResource.ReadInt32(3292), DataGridViewContentAlignment))
        ' InstanceHolder013 was already called on this column above. This second call runs
        ' last, so its flag is the one left in place.
        InstanceHolder013.Invoke(colActualMax, EmbeddedResource.ReadInt32(3296) <> 0)
        Singleton07.Invoke(Holder42.Invoke(colActualMax), CType(EmbeddedResource.ReadInt32(3300), DataGridViewTriState))
        ColumnWidthSetter.Invoke(colActualMax, EmbeddedResource.ReadInt32(3304))
        ColumnMinimumWidthSetter.Invoke(colActualMax, EmbeddedResource.ReadInt32(3308))
        InstanceHolder057.Invoke(colActualMax, TypeFromHandleResolver.Create(IntegerTypeHandleProvider.GetTypeHandle()))

        ReservationCache.Invoke(colActualQty, StringResourceTable.ReadString(4837))
        RoomSlot.Invoke(colActualQty, StringResourceTable.ReadString(5146))
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colActualQty)), CType(EmbeddedResource.ReadInt32(3312), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(colActualQty), CType(EmbeddedResource.ReadInt32(3316), DataGridViewContentAlignment))
        ButtonStateController.Invoke(colActualQty, EmbeddedResource.ReadInt32(3320) <> 0)
        InstanceHolder013.Invoke(colActualQty, EmbeddedResource.ReadInt32(3324) <> 0)
        DoubleValueSetter.Invoke(colActualQty, EmbeddedResource.ReadDouble(3328))
        DoubleMaxSetter.Invoke(colActualQty, EmbeddedResource.ReadDouble(3336))
        InstanceHolder057.Invoke(colActualQty, TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        Singleton07.Invoke(Holder42.Invoke(colActualQty), CType(EmbeddedResource.ReadInt32(3344), DataGridViewTriState))

        ' This block addresses a column by its index in the grid, so it only works after
        ' AddRange. Each index read here must match a slot used in the array above. The
        ' caption, alignment and PaymentSlot value land on whichever column sits at that
        ' index.
        RoomSlot.Invoke(Holder114.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)), EmbeddedResource.ReadInt32(3348)), StringResourceTable.ReadString(5175))
        ReservationCache.Invoke(Holder114.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)), EmbeddedResource.ReadInt32(3352)), StringResourceTable.ReadString(5196))
        Dim actualColumn As DataGridViewColumn = Holder114.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)), EmbeddedResource.ReadInt32(3356))
        PaymentSlot.Invoke(actualColumn, EmbeddedResource.ReadInt32(3360))
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(actualColumn)), CType(EmbeddedResource.ReadInt32(3364), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(actualColumn), CType(EmbeddedResource.ReadInt32(3368), DataGridViewContentAlignment))

        ReservationCache.Invoke(colValid, StringResourceTable.ReadString(4891))
        RoomSlot.Invoke(colValid, StringResourceTable.ReadString(5231))
        ' ActualQuantityMode only chooses which stored flag goes to InstanceHolder013. Both
        ' branches call the same setter on the same column.
        If SettingsModule.Settings.ActualQuantityMode Then
            InstanceHolder013.Invoke(colValid, EmbeddedResource.ReadInt32(3372) <> 0)
        Else
            InstanceHolder013.Invoke(colValid, EmbeddedResource.ReadInt32(3376) <> 0)
        End If
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colValid)), CType(EmbeddedResource.ReadInt32(3380), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(colValid), CType(EmbeddedResource.ReadInt32(3384), DataGridViewContentAlignment))
        ColumnWidthSetter.Invoke(colValid, EmbeddedResource.ReadInt32(3388))
        ColumnMinimumWidthSetter.Invoke(colValid, EmbeddedResource.ReadInt32(3392))
        InstanceHolder057.Invoke(colValid, TypeFromHandleResolver.Create(IntegerTypeHandleProvider.GetTypeHandle()))
        Singleton07.Invoke(Holder42.Invoke(colValid), CType(EmbeddedResource.ReadInt32(3396), DataGridViewTriState))

        ReservationCache.Invoke(colTotalQty, StringResourceTable.ReadString(4912))
        RoomSlot.Invoke(colTotalQty, StringResourceTable.ReadString(5266))
        ' Same switch as for colValid. Changing how ActualQuantityMode affects one of these
        ' columns usually means changing all three.
        If SettingsModule.Settings.ActualQuantityMode Then
            InstanceHolder013.Invoke(colTotalQty, EmbeddedResource.ReadInt32(3400) <> 0)
        Else
            InstanceHolder013.Invoke(colTotalQty, EmbeddedResource.ReadInt32(3404) <> 0)
        End If
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colTotalQty)), CType(EmbeddedResource.ReadInt32(3408), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(colTotalQty), CType(EmbeddedResource.ReadInt32(3412), DataGridViewContentAlignment))
        Singleton07.Invoke(Holder42.Invoke(colTotalQty), CType(EmbeddedResource.ReadInt32(3416), DataGridViewTriState))
        ColumnWidthSetter.Invoke(colTotalQty, EmbeddedResource.ReadInt32(3420))
        ColumnMinimumWidthSetter.Invoke(colTotalQty, EmbeddedResource.ReadInt32(3424))
        InstanceHolder057.Invoke(colTotalQty, TypeFromHandleResolver.Create(IntegerTypeHandleProvider.GetTypeHandle()))

        ReservationCache.Invoke(colSubTotal, StringResourceTable.ReadString(4929))
        RoomSlot.Invoke(colSubTotal, StringResourceTable.ReadString(5301))
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colSubTotal)), CType(EmbeddedResource.ReadInt32(3428), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(colSubTotal), CType(EmbeddedResource.ReadInt32(3432), DataGridViewContentAlignment))
        ButtonStateController.Invoke(colSubTotal, EmbeddedResource.ReadInt32(3436) <> 0)
        ' Third column switched by ActualQuantityMode. The calls around this block run the
        ' same way in either mode.
        If SettingsModule.Settings.ActualQuantityMode Then
            InstanceHolder013.Invoke(colSubTotal, EmbeddedResource.ReadInt32(3440) <> 0)
        Else
            InstanceHolder013.Invoke(colSubTotal, EmbeddedResource.ReadInt32(3444) <> 0)
        End If
        ' DoubleValueSetter and DoubleMaxSetter are called again on this column after
        ' Singleton07. The later call to each setter is the one whose value remains.
        DoubleValueSetter.Invoke(colSubTotal, EmbeddedResource.ReadDouble(3448))
        DoubleMaxSetter.Invoke(colSubTotal, EmbeddedResource.ReadDouble(3456))
        Singleton07.Invoke(Holder42.Invoke(colSubTotal), CType(EmbeddedResource.ReadInt32(3464), DataGridViewTriState))
        DoubleValueSetter.Invoke(colSubTotal, EmbeddedResource.ReadDouble(3468))
        DoubleMaxSetter.Invoke(colSubTotal, EmbeddedResource.ReadDouble(3476))
        InstanceHolder057.Invoke(colSubTotal, TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))

        ' As at the earlier index-based block, these indices must line up with the AddRange
        ' slots. A mismatch styles the wrong column without raising any error.
        RoomSlot.Invoke(Holder114.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)), EmbeddedResource.ReadInt32(3484)), StringResourceTable.ReadString(5326))
        ReservationCache.Invoke(Holder114.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)), EmbeddedResource.ReadInt32(3488)), StringResourceTable.ReadString(5349))
        Dim canEditColumn As DataGridViewColumn = Holder114.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)), EmbeddedResource.ReadInt32(3492))
        PaymentSlot.Invoke(canEditColumn, EmbeddedResource.ReadInt32(3496))
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(canEditColumn)), CType(EmbeddedResource.ReadInt32(3500), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(canEditColumn), CType(EmbeddedResource.ReadInt32(3504), DataGridViewContentAlignment))

        ReservationCache.Invoke(colMinPrice, StringResourceTable.ReadString(4971))
        ' The minimum, maximum and discount captions come from the settings rather than the
        ' string table. They can therefore differ between installations without touching this
        ' code.
        RoomSlot.Invoke(colMinPrice, SettingsModule.Settings.MinPriceCaption)
        InstanceHolder013.Invoke(colMinPrice, EmbeddedResource.ReadInt32(3508) <> 0)
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colMinPrice)), CType(EmbeddedResource.ReadInt32(3512), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(colMinPrice), CType(EmbeddedResource.ReadInt32(3516), DataGridViewContentAlignment))
        DoubleValueSetter.Invoke(colMinPrice, EmbeddedResource.ReadDouble(3520))
        Singleton07.Invoke(Holder42.Invoke(colMinPrice), CType(EmbeddedResource.ReadInt32(3528), DataGridViewTriState))
        InstanceHolder057.Invoke(colMinPrice, TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        Holder79.Invoke(colMinPrice, StringResourceTable.ReadString(5069))
        CellStyleFormatSetter.Invoke(Holder42.Invoke(colMinPrice), StringResourceTable.ReadString(5069))

        ReservationCache.Invoke(colMaxPrice, StringResourceTable.ReadString(4980))
        RoomSlot.Invoke(colMaxPrice, SettingsModule.Settings.MaxPriceCaption)
        InstanceHolder013.Invoke(colMaxPrice, EmbeddedResource.ReadInt32(3532) <> 0)
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colMaxPrice)), CType(EmbeddedResource.ReadInt32(3536), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(colMaxPrice), CType(EmbeddedResource.ReadInt32(3540), DataGridViewContentAlignment))
        DoubleValueSetter.Invoke(colMaxPrice, EmbeddedResource.ReadDouble(3544))
        Singleton07.Invoke(Holder42.Invoke(colMaxPrice), CType(EmbeddedResource.ReadInt32(3552), DataGridViewTriState))
        InstanceHolder057.Invoke(colMaxPrice, TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        Holder79.Invoke(colMaxPrice, StringResourceTable.ReadString(5069))
        CellStyleFormatSetter.Invoke(Holder42.Invoke(colMaxPrice), StringResourceTable.ReadString(5069))

        ReservationCache.Invoke(colDiscountPrice, StringResourceTable.ReadString(4989))
        RoomSlot.Invoke(colDiscountPrice, SettingsModule.Settings.DiscountPriceCaption)
        InstanceHolder013.Invoke(colDiscountPrice, EmbeddedResource.ReadInt32(3556) <> 0)
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colDiscountPrice)), CType(EmbeddedResource.ReadInt32(3560), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(colDiscountPrice), CType(EmbeddedResource.ReadInt32(3564), DataGridViewContentAlignment))
        DoubleValueSetter.Invoke(colDiscountPrice, EmbeddedResource.ReadDouble(3568))
        Singleton07.Invoke(Holder42.Invoke(colDiscountPrice), CType(EmbeddedResource.ReadInt32(3576), DataGridViewTriState))
        InstanceHolder057.Invoke(colDiscountPrice, TypeFromHandleResolver.Create(DoubleTypeHandle.GetTypeHandle()))
        Holder79.Invoke(colDiscountPrice, StringResourceTable.ReadString(5069))
        CellStyleFormatSetter.Invoke(Holder42.Invoke(colDiscountPrice), StringResourceTable.ReadString(5069))

        ReservationCache.Invoke(colExtra, StringResourceTable.ReadString(5378))
        RoomSlot.Invoke(colExtra, StringResourceTable.ReadString(5399))
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colExtra)), CType(EmbeddedResource.ReadInt32(3580), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(colExtra), CType(EmbeddedResource.ReadInt32(3584), DataGridViewContentAlignment))
        InstanceHolder013.Invoke(colExtra, EmbeddedResource.ReadInt32(3588) <> 0)
        Singleton07.Invoke(Holder42.Invoke(colExtra), CType(EmbeddedResource.ReadInt32(3592), DataGridViewTriState))
        Holder79.Invoke(colExtra, StringResourceTable.ReadString(5069))
        CellStyleFormatSetter.Invoke(Holder42.Invoke(colExtra), StringResourceTable.ReadString(5069))

        RoomSlot.Invoke(colOrderReturn, StringResourceTable.ReadString(5424))
        ReservationCache.Invoke(colOrderReturn, StringResourceTable.ReadString(5445))
        PaymentSlot.Invoke(colOrderReturn, EmbeddedResource.ReadInt32(3596))
        ButtonStateController.Invoke(colOrderReturn, EmbeddedResource.ReadInt32(3600) <> 0)
        ' This column's alignment goes through InstanceHolder117 instead of Holder42, which
        ' the other columns use.
        Holder104.Invoke(InstanceHolder117.Invoke(colOrderReturn), CType(EmbeddedResource.ReadInt32(3604), DataGridViewContentAlignment))
        ' ButtonStateController was already called on this column two lines up. This later
        ' value is the one that remains.
        ButtonStateController.Invoke(colOrderReturn, EmbeddedResource.ReadInt32(3608) <> 0)

        ReservationCache.Invoke(colFacilityId, StringResourceTable.ReadString(5462))
        ' The same string 5462 is passed to both ReservationCache and RoomSlot for this
        ' column.
        RoomSlot.Invoke(colFacilityId, StringResourceTable.ReadString(5462))
        InstanceHolder013.Invoke(colFacilityId, EmbeddedResource.ReadInt32(3612) <> 0)
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colFacilityId)), CType(EmbeddedResource.ReadInt32(3616), DataGridViewContentAlignment))
        Holder104.Invoke(Holder42.Invoke(colFacilityId), CType(EmbeddedResource.ReadInt32(3620), DataGridViewContentAlignment))
        ' This is the only column given the type from StringTypeHandle.
        InstanceHolder057.Invoke(colFacilityId, TypeFromHandleResolver.Create(StringTypeHandle.GetTypeHandle()))
        ButtonStateController.Invoke(colFacilityId, EmbeddedResource.ReadInt32(3624) <> 0)

        RoomSlot.Invoke(colEdit, StringResourceTable.ReadString(5481))
        ' The edit button uses one string for both RoomSlot and ButtonColumnTextSetter. The
        ' property and delete buttons below pass different strings to those two calls.
        ButtonColumnTextSetter.Invoke(colEdit, StringResourceTable.ReadString(5481))
        ReservationCache.Invoke(colEdit, StringResourceTable.ReadString(5496))
        UtilityBox.Invoke(colEdit, EmbeddedResource.ReadInt32(3628) <> 0)
        PaymentSlot.Invoke(colEdit, EmbeddedResource.ReadInt32(3632))
        InstanceHolder013.Invoke(colEdit, EmbeddedResource.ReadInt32(3636) <> 0)
        ButtonStateController.Invoke(colEdit, EmbeddedResource.ReadInt32(3640) <> 0)
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colEdit)), CType(EmbeddedResource.ReadInt32(3644), DataGridViewContentAlignment))
        ' The button columns take their second alignment through ButtonHeaderCellStyleAccessor
        ' rather than Holder42.
        Holder104.Invoke(ButtonHeaderCellStyleAccessor.Invoke(colEdit), CType(EmbeddedResource.ReadInt32(3648), DataGridViewContentAlignment))

        RoomSlot.Invoke(colProperty, StringResourceTable.ReadString(5517))
        ButtonColumnTextSetter.Invoke(colProperty, StringResourceTable.ReadString(5528))
        ReservationCache.Invoke(colProperty, StringResourceTable.ReadString(5545))
        UtilityBox.Invoke(colProperty, EmbeddedResource.ReadInt32(3652) <> 0)
        PaymentSlot.Invoke(colProperty, EmbeddedResource.ReadInt32(3656))
        InstanceHolder013.Invoke(colProperty, EmbeddedResource.ReadInt32(3660) <> 0)
        ButtonStateController.Invoke(colProperty, EmbeddedResource.ReadInt32(3664) <> 0)
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colProperty)), CType(EmbeddedResource.ReadInt32(3668), DataGridViewContentAlignment))
        Holder104.Invoke(ButtonHeaderCellStyleAccessor.Invoke(colProperty), CType(EmbeddedResource.ReadInt32(3672), DataGridViewContentAlignment))

        RoomSlot.Invoke(colDelete, StringResourceTable.ReadString(5564))
        ButtonColumnTextSetter.Invoke(colDelete, StringResourceTable.ReadString(5569))
        ReservationCache.Invoke(colDelete, StringResourceTable.ReadString(5580))
        UtilityBox.Invoke(colDelete, EmbeddedResource.ReadInt32(3676) <> 0)
        PaymentSlot.Invoke(colDelete, EmbeddedResource.ReadInt32(3680))
        InstanceHolder013.Invoke(colDelete, EmbeddedResource.ReadInt32(3684) <> 0)
        ButtonStateController.Invoke(colDelete, EmbeddedResource.ReadInt32(3688) <> 0)
        Holder104.Invoke(MeterSlot.Invoke(HeaderCellAccessor.Invoke(colDelete)), CType(EmbeddedResource.ReadInt32(3692), DataGridViewContentAlignment))
        Holder104.Invoke(ButtonHeaderCellStyleAccessor.Invoke(colDelete), CType(EmbeddedResource.ReadInt32(3696), DataGridViewContentAlignment))

        ' The setting becomes 1 or 0 and is compared with a stored number. Each branch reads
        ' its own column index and its own flag, so the two branches may act on different
        ' columns. Both indices must be valid after AddRange.
        If If(SettingsModule.Settings.ExtraFlag1, 1, 0) = EmbeddedResource.ReadInt32(3700) Then
            ButtonStateController.Invoke(Holder114.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)), EmbeddedResource.ReadInt32(3704)), EmbeddedResource.ReadInt32(3708) <> 0)
        Else
            ButtonStateController.Invoke(Holder114.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)), EmbeddedResource.ReadInt32(3712)), EmbeddedResource.ReadInt32(3716) <> 0)
        End If
        ' Same pattern as the first extra column. The index and the flag both come from the
        ' branch taken, not from the setting alone.
        If If(SettingsModule.Settings.ExtraFlag2, 1, 0) = EmbeddedResource.ReadInt32(3720) Then
            ButtonStateController.Invoke(Holder114.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)), EmbeddedResource.ReadInt32(3724)), EmbeddedResource.ReadInt32(3728) <> 0)
        Else
            ButtonStateController.Invoke(Holder114.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)), EmbeddedResource.ReadInt32(3732)), EmbeddedResource.ReadInt32(3736) <> 0)
        End If
        ' Same pattern again for the third extra column.
        If If(SettingsModule.Settings.ExtraFlag3, 1, 0) = EmbeddedResource.ReadInt32(3740) Then
            ButtonStateController.Invoke(Holder114.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)), EmbeddedResource.ReadInt32(3744)), EmbeddedResource.ReadInt32(3748) <> 0)
        Else
            ButtonStateController.Invoke(Holder114.Invoke(InstanceHolder006.Invoke(DepositGate.Invoke(Me)), EmbeddedResource.ReadInt32(3752)), EmbeddedResource.ReadInt32(3756) <> 0)
        End If
    End Sub

End Class
