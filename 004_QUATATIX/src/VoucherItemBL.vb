' Loads every line of one voucher into a caller's BindingSource, fetching the lines and their
' measurement, attachment and process child tables in four queries up front. Each child table is
' then filtered in memory for each line and handed to that line's collections, and only service
' lines receive children.
Imports System.ComponentModel
Imports System.Windows.Forms

<Serializable()> _
Public Class VoucherItemBL
    Inherits BindingList(Of VoucherItem)

    Sub New()
        Me.TrashedItems = New List(Of VoucherItem)
    End Sub
    Public Sub MoveToTrash(ByVal i As VoucherItem)
        Me.TrashedItems.Add(i)
    End Sub

    Public TrashedItems As List(Of VoucherItem)
    ''' <summary>
    ''' Shared: it writes into OBJ rather than into an instance of this list, and OBJ's list must
    ''' produce VoucherItem objects or the CType fails.
    ''' </summary>
    Shared Sub Load(ByVal VoucherID As Long _
                    , ByVal Database As gbData.gbDatabase, OBJ As BindingSource)
        Dim Data1 As DataTable = Database.VoucherItemByVoucherId(VoucherID)
        Dim obj1 As VoucherItem
        ' Child tables are fetched once for the whole voucher, so the loop below filters in memory
        ' instead of querying once per line.
        Dim DataProcess As DataTable = Database.VoucherItemProcessByVoucherLineID(VoucherID)
        Dim DataAttachments As DataTable = Database.VoucherItemAttachmentSelect(VoucherID, 0, 0)
        Dim DataMsr As DataTable = Database.VoucherItemMsr(VoucherID, 0)
        For Each DRow As DataRow In Data1.Rows
            ' AddNew both creates the item and adds it to the bound list before any field is set.
            obj1 = CType(OBJ.AddNew(), VoucherItem)
            With obj1
                .Stat = gbData.Common.Common.RowState.Modified
                .PkID = DRow("PkID")
                .VoucherId = DRow("VoucherId")
                .VoucherDate = DRow("VoucherDate")
                .ItemId = DRow("ItemId")
                .ItemName = DRow("ItemName")
                .UnitId = DRow("unitid")
                .UnitName = DRow("UnitName")
                .price = DRow("price")
                .isService = DRow("isService")
                .taxrate = DRow("taxrate")
                .taxId = DRow("taxId")
                .TaxClass = DRow("taxName")
                .discRate = DRow("discRate")
                .discAmunt = DRow("discAmunt")
                .lineTotal = DRow("lineTotal")
                .qnt = DRow("qnt")
                .TaxAmount = DRow("TaxAmount")
                .LineSr = DRow("LineSr")
                ' IIf evaluates both branches, which does no harm here because reading a null cell
                ' does not throw.
                .msrFrmID = IIf(IsDBNull(DRow("msrFrmID")), Nothing, DRow("msrFrmID"))
                .DefaultRevenueAcc = DRow("DefaultRevenueAcc")
                .DefaultExpenseAcc = DRow("DefaultExpenseAcc")
                If IsDBNull(DRow("remark")) = False Then .remark = DRow("remark")
                ' If is used so that the nullable Date gets Nothing instead of a default date.
                .TrialDate = If(IsDBNull(DRow("TrialDate")), Nothing, CType(CDate(DRow("TrialDate")), Date?))
                .TrialDone = IIf(IsDBNull(DRow("TrialDone")), Nothing, DRow("TrialDone"))

                ' 2 - load MSR field 
                If .isService = 1 Then
                    .MeasurementProfile.Load(DataMsr.Select("VoucherLineId=" & .PkID))
                    ' 1 - LoadAttachmetns 
                    .attachments.Load(DataAttachments.Select("VoucherLineId=" & .PkID))
                    .ProcessCol.Load(DataProcess.Select("VoucherLineID=" & .PkID))
                End If
            End With

        Next
        ' Only the line table is released here; the three child tables are not disposed.
        Data1.Dispose()
    End Sub
End Class
