Partial Public Class frmInvoice
  ''' <summary>
  ''' Brings the sales and tax postings in line with the item lines after line I is added, edited,
  ''' copied or removed. Each revenue account gets one sales posting credited with the SubAmount of
  ''' its lines, and each tax account one tax posting credited with their TaxAmount. Postings
  ''' already in the lists are recomputed too, so an account a line has left is reduced as well.
  ''' Example: two lines of 500 and 300 on Sales give one Sales posting of Cr 800.
  ''' </summary>
  Private Sub PostData(ByVal I As VoucherItem)
    For Each P As VoucherPosting In VC.SalesPostings.ToList()
      If P.AccId = AccountsEnum.Roundedoff Then Continue For
      SetPosting(VC.SalesPostings, P.AccId, CDec(VC.SalesSumByRevenueAccID(P.AccId)), P.AccName)
    Next
    SetPosting(VC.SalesPostings, I.DefaultRevenueAcc, CDec(VC.SalesSumByRevenueAccID(I.DefaultRevenueAcc)), I.DefaultRevenueAccName)

    For Each P As VoucherPosting In VC.TaxPostings.ToList()
      SetPosting(VC.TaxPostings, P.AccId, CDec(VC.TaxSumByTaxID(P.AccId)), P.AccName)
    Next
    SetPosting(VC.TaxPostings, I.taxId, CDec(VC.TaxSumByTaxID(I.taxId)), I.TaxName)
    PostRounding()
  End Sub

  ''' <summary>
  ''' The rounding typed on the invoice is posted to the Rounded off account among the sales
  ''' postings, so that the credits add up to the grand total the customer is debited. Example: a
  ''' total of 1,050.40 rounded by -0.40 debits Rounded off with 0.40.
  ''' </summary>
  Private Sub PostRounding()
    SetPosting(VC.SalesPostings, AccountsEnum.Roundedoff, VC.roundedOff, "Rounded off")
  End Sub

  ''' <summary>
  ''' Sets the account's posting in the list to Amount on the Cr side, adding it when missing. At
  ''' zero the posting leaves the list; a saved one goes to the trash, whose postings save deletes.
  ''' </summary>
  Private Sub SetPosting(ByVal Postings As VoucherPostingBL, ByVal AccID As Integer, ByVal Amount As Decimal, ByVal AccName As String)
    Dim P As VoucherPosting = Postings.FindPostingByAccID(AccID)
    If Amount = 0 Then
      If Not IsNothing(P) Then
        If P.PkID > 0 Then
          P.Stat = RowState.Delete
          Postings.MoveToTrash(P)
        End If
        Postings.Remove(P)
      End If
      Exit Sub
    End If

    If IsNothing(P) Then
      P = New VoucherPosting With {.AccId = AccID, .AccName = AccName}
      Postings.Add(P)
    End If
    ' Setting the amount leaves Stat as it is, so a loaded posting is marked for update here.
    If P.PkID > 0 Then
      P.Stat = RowState.Update
    End If
    ' A positive amount is a credit: Cr, amount and AmtType follow it.
    P.amount = Amount
  End Sub
End Class
