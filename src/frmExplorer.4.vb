' Turns the caption picked in the explorer grid into an action. Section captions (Settings,
' Masters, Accounts, Reports and others) refill the grid with a submenu and set the address bar.
' Leaf captions check the user's DisplayWindow permission and then open a form, mostly through
' LoadForm. Anything not named is treated as a voucher type and opened through LoadForm with a
' voucher type ID and a parent ID. FillExplorerMenu reads the selected row of DGVExplorer and its
' Tag, and any runtime error is shown in a message box instead of being thrown.
Partial Public Class frmExplorer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' bForward True means go into the item (show a submenu or open a window); False means go back
    ''' by refilling the grid with gStrMainMenu at a section-specific index. bNew gates the opening
    ''' of windows, so bForward True with bNew False only changes menus and, in some branches, the
    ''' address bar. The result is True for every named caption and for a matched voucher parent ID;
    ''' otherwise it is the default False, including after an error.
    ''' </summary>
    Public Function FillExplorerMenu(Optional ByVal bForward As Boolean = True, Optional ByVal bNew As Boolean = True, _
                                     Optional ByVal strSelText As String = "", Optional ByVal SelID As Long = 0, _
                                     Optional ByVal blnTransmenu As Boolean = False, Optional ByVal VchtypeID As Long = 0) As Boolean
        On Error GoTo ErrLine
        ' A grid Tag of "True" means the selected row's second cell holds a voucher type ID. That
        ' ID is used to look up the parent ID, which the second Select Case below dispatches on.
        If DGVExplorer.Tag = "True" Then
            ' The lookup runs only when the caller passed no SelID and the cell is numeric and
            ' non-negative. If no row is selected, SelectedRows(0) raises an error and control
            ' jumps to ErrLine.
            If SelID = 0 And Val(DGVExplorer.SelectedRows(0).Cells(1).Value.ToString) >= 0 Then
                ' The result is the ParentID of that voucher type in tblvchType. For example, a
                ' cell value of 23 builds the query text " where VchTypeID=23", and that row's
                ' ParentID becomes SelID.
                SelID = GetTableValue("tblvchType", "ParentID", " where VchTypeID=" & Val(DGVExplorer.SelectedRows(0).Cells(1).Value.ToString))
            End If
        End If
        ' All spaces are removed so that grid captions match the joined-up case labels. For
        ' example, "Day Book" becomes "DayBook" and "Create Company" becomes "CreateCompany".
        strSelText = Replace(strSelText, " ", "")

        Select Case Trim(strSelText)
            Case "Settings"
                If bForward Then
                    FillExplorerMenuArrayToGrid(gStrSettings, 0)
                    AddAddressBar("Settings->")
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 0)
                End If

                Return True
            Case "CreateCompany"
                If bForward Then
                    If bNew Then
                        ' The form is parented to the MDI window and shown only when the
                        ' permission check passes. A refused check still returns True, so the
                        ' caller cannot tell a denial from success.
                        If CheckUserPermission(UserActivity.DisplayWindow, "Create Company") = True Then
                            AddAddressBar("Settings->Create Company")
                            frmCompanySettings.MdiParent = frmMDIParent
                            frmCompanySettings.Show()
                            frmCompanySettings.Focus()
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 0)
                End If

                Return True
            Case "DeleteCompany"
                If bForward Then
                    ' Here the permission check comes before the bNew test, so it runs even when
                    ' nothing will be opened. The form opens only when both are true.
                    If CheckUserPermission(UserActivity.DisplayWindow, "Delete Company") = True Then
                        If bNew Then
                            AddAddressBar("Settings->Delete Company")
                            LoadForm("DELETECOMPANY")
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 0)
                End If

                Return True
            Case "ApplicationSettings"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Application Settings") = True Then
                            AddAddressBar("Settings->ApplicationSettings")
                            frmsettings.MdiParent = frmMDIParent
                            frmsettings.Top = 0
                            frmsettings.Left = 0
                            ' The settings form is sized to the MDI parent minus fixed margins.
                            ' For example, a parent 1200 wide and 800 high gives a form 1163 by
                            ' 690, placed at the top-left corner.
                            frmsettings.Width = frmMDIParent.Width - 37
                            frmsettings.Height = frmMDIParent.Height - 110
                            frmsettings.Show()
                            frmsettings.Focus()
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 0)
                End If

                Return True
            Case "RegisterApplication"
                If bForward Then
                    If CheckUserPermission(UserActivity.DisplayWindow, "Register Application") = True Then
                        If bNew Then
                            AddAddressBar("Settings->RegisterApplication")
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 0)
                End If

                Return True
            Case "Masters"
                If bForward Then
                    AddAddressBar("Masters->")
                    FillExplorerMenuArrayToGrid(gStrMastersMenu, 0)
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 1)
                End If

                Return True
            ' For every master in this list, the space-stripped caption is used unchanged as the
            ' permission key, the address bar suffix and the LoadForm key. Adding a master means
            ' adding its name here and supporting the same name in LoadForm.
            Case "MessagingMaster", "HSNCode", "TaxClass", "Category", "Department", _
                "Unit", "State", "TaxMode", "Area", "Agent", "ProductGroup", "Manufacturer", _
                "CurrencyConversion", "TaxLedger", "Ledger", "Employee", "CostCentre", "ItemMaster", _
                "VoucherType", "Currency", "AccountGroup", "SmsScheme", "EmployeeCategory", "Customer", _
                "Supplier", "GroupItem"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, strSelText) = True Then
                            AddAddressBar("Masters->" & strSelText)
                            LoadForm(strSelText)

                        End If
                    End If

                Else
                    ' Going back from any master returns to the main menu at index 1, the same
                    ' index used when leaving the Masters section itself.
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 1)
                End If

                Return True
            Case "Transactions"
                If bForward Then
                    ' Only the transactions menu passes True as the third argument to
                    ' FillExplorerMenuArrayToGrid. The address bar is set after the grid is
                    ' filled, which is the reverse of the Masters branch.
                    FillExplorerMenuArrayToGrid(gStrTransMenu, 0, True)
                    AddAddressBar("Transactions")
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 1)
                End If

                Return True
            Case "Analysis"
                If bForward Then
                    FillExplorerMenuArrayToGrid(gStrAnalysisMenu, 0)
                    AddAddressBar("Analysis")
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 1)
                End If

                Return True
            Case "ChequeRegister"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Cheque Register") = True Then
                            LoadForm("ChequeRegister")
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 3)
                End If

                Return True
            Case "BizSearch"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Biz Search") = True Then
                            ' The edit window is placed at the top-left of the MDI parent and
                            ' takes the explorer form's current width and height. Val of the
                            ' ToString converts each size back to a number.
                            frmEditWindow.MdiParent = frmMDIParent
                            frmEditWindow.Top = 0
                            frmEditWindow.Left = 0
                            frmEditWindow.Width = Val(Me.Width.ToString)
                            frmEditWindow.Height = Val(Me.Height.ToString)
                            frmEditWindow.Show()
                            frmEditWindow.Focus()
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 3)
                End If

                Return True
            Case "DashBoard"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "DashBoard") = True Then
                            LoadForm("DashBoard")
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 3)
                End If

                Return True
            Case "CustomerAnalysis"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Customer Analysis") = True Then
                            LoadForm("CUSTOMERANALYSIS")
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 3)
                End If

                Return True
            Case "ItemAnalysis"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Item Analysis") = True Then
                            LoadForm("ITEMANALYSIS")
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 3)
                End If

                Return True
            Case "GiftVoucherView"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Item View") = True Then
                            LoadForm(strSelText.ToUpper)
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 3)
                End If

                Return True
            Case "ItemView"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Item View") = True Then
                            LoadForm(strSelText.ToUpper)
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 3)
                End If

                Return True
            Case "SupplierView", "CustomerView"
                If bForward Then
                    If bNew Then
                        ' Either permission is enough for both captions. Or evaluates both calls,
                        ' not just the first.
                        If CheckUserPermission(UserActivity.DisplayWindow, "Supplier View") = True Or _
                            CheckUserPermission(UserActivity.DisplayWindow, "Customer View") = True Then
                            ' The upper-cased caption is the LoadForm key, so "SupplierView" is
                            ' passed as "SUPPLIERVIEW".
                            LoadForm(strSelText.ToUpper)
                        End If
                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 3)
                End If
                Return True
            Case "EditWindow"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Edit Window") = True Then
                            frmEditWindow.MdiParent = frmMDIParent
                            frmEditWindow.Top = 0
                            frmEditWindow.Left = 0
                            frmEditWindow.Width = Val(Me.Width.ToString)
                            frmEditWindow.Height = Val(Me.Height.ToString)
                            frmEditWindow.Show()
                            frmEditWindow.Focus()
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 3)
                End If

                Return True
            Case "AssetRegister"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Asset Register") = True Then
                        End If

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 3)
                End If

                Return True

            Case "Accounts"
                If bForward Then
                    FillExplorerMenuArrayToGrid(gStrAccountsMenu, 0)
                    AddAddressBar("Accounts")
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 0)
                End If

                Return True
            Case "DayBook", "CashBook", "TrialBalance", "ProfitandLossAccount", "BalanceSheet", "FundFlow", _
                 "RatioAnalysis", "CashFlow", "BankReconciliation", "ReceiptsPaymentsAccount", _
                 "ReceiptsPaymentsBankColumnar", "IncomeandExpenditureAccount", "NegativeLedger"
                If bForward Then
                    ' Every book and statement in this list is checked against the single "Day
                    ' Book" permission. The form key is the upper-cased caption, for example
                    ' "TRIALBALANCE".
                    If CheckUserPermission(UserActivity.DisplayWindow, "Day Book") = True Then
                        If bNew Then
                            LoadForm(strSelText.ToUpper)
                        End If

                    End If


                Else
                    ' Going back from any of these returns to the main menu at index 4, shared
                    ' with EndOfYear.
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 4)
                End If

                Return True
            Case "EndOfYear"
                If bForward Then
                    If CheckUserPermission(UserActivity.DisplayWindow, "End of Year") = True Then
                        If bNew Then
                            MsgBox("this feature is Under progress.Please wait till next update")
                        End If

                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 4)
                End If

                Return True

            Case "Reports"
                If bForward Then
                    FillExplorerMenuArrayToGrid(gStrReportMenu, 0)
                    AddAddressBar("Reports")
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 0)
                End If

                Return True
            Case "SalesReports", "PurchaseReports", "StockTransferReports", "AccountsReports", "PurchaseOrderReports", _
                "SalesOrderReports", "StockReports", "AnalysisReports", "SalesReturnReports", "PurchaseReturnReports", _
                "DeliveryNoteReports", "ReceiptNoteReports", "VATReport", "GSTReport", "RepackingReports", "PhysicalStockReports"
                If bForward Then
                    ' Reports use the upper-cased caption as their permission key, for example
                    ' "SALESREPORTS". Unlike most branches, the address bar is updated once
                    ' permission passes even when bNew is False.
                    If CheckUserPermission(UserActivity.DisplayWindow, strSelText.ToUpper) = True Then
                        AddAddressBar("Reports->" & strSelText)
                        If bNew Then
                            LoadForm(strSelText.ToUpper)

                        End If
                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 5)
                End If

                Return True
            Case "UserAdmin"
                If bForward Then
                    FillExplorerMenuArrayToGrid(gStrUserAdminMenu, 0)
                    AddAddressBar("UserAdmin")
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 0)
                End If

                Return True

            Case "UserGroup", "User", "ChangePassword", "ActivityMonitor"
                If bForward Then
                    If bNew Then
                        ' User administration items use the caption itself as both the permission
                        ' key and the form key, the same as the masters branch.
                        If CheckUserPermission(UserActivity.DisplayWindow, strSelText) = True Then
                            AddAddressBar("UserAdmin->" & strSelText)
                            LoadForm(strSelText)

                        End If
                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 6)
                End If

                Return True
            Case "Logout"

                If bForward Then

                    If bNew Then
                        ' Logout opens its form without any permission check, so every user can
                        ' reach it.
                        LoadForm(strSelText)

                    End If
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 6)
                End If

                Return True
            Case "Tools"
                If bForward Then
                    FillExplorerMenuArrayToGrid(gStrToolsMenu, 0)
                    AddAddressBar("Tools")
                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 0)
                End If

                Return True
            Case "BarcodeManager", "PricelistUpdator", "ERPConnect", "BatchDeactivator"
                If bForward Then
                    If bNew Then
                        ' These tool captions are their own permission keys. The single-item tool
                        ' branches below use literal keys, some containing spaces, such as "Backup
                        ' Database".
                        If CheckUserPermission(UserActivity.DisplayWindow, strSelText) = True Then
                            AddAddressBar("Tools->" & strSelText)
                            LoadForm(strSelText)

                        End If
                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 7)
                End If

                Return True
            Case "CommandWindow"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "CommandWindow") = True Then
                            AddAddressBar("Tools->" & strSelText)
                            LoadForm(strSelText)

                        End If
                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 7)
                End If

                Return True
            Case "UnicodeLanguageEditor"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Unicode Language Editor") = True Then
                            AddAddressBar("Tools->" & strSelText)
                            LoadForm(strSelText)

                        End If
                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 7)
                End If

                Return True
            Case "BackupDatabase"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Backup Database") = True Then
                            ' Like the other tool branches, the address bar is set only after
                            ' permission passes and bNew is True. So navigating back to the main
                            ' menu at index 7 leaves the address bar unchanged.
                            AddAddressBar("Tools->" & strSelText)
                            LoadForm(strSelText)

                        End If
                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 7)
                End If

                Return True

            Case "DataMigration"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Data Migration") = True Then
                            AddAddressBar("Tools->" & strSelText)
                            LoadForm(strSelText)

                        End If
                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 7)
                End If

                Return True

            Case "RestoreDatabase"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "Restore Database") = True Then
                            AddAddressBar("Tools->" & strSelText)
                            LoadForm(strSelText)

                        End If
                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 7)
                End If

                Return True

            Case "GroupSMS"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "GroupSMS") = True Then
                            AddAddressBar("Tools->" & strSelText)
                            LoadForm(strSelText)

                        End If
                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 7)
                End If

                Return True
            Case "WhatsApp Message"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "WhatsApp Message") = True Then
                            AddAddressBar("Tools->" & strSelText)
                            LoadForm(strSelText)

                        End If
                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 7)
                End If

                Return True
            Case "EWayBill"
                If bForward Then
                    If bNew Then
                        If CheckUserPermission(UserActivity.DisplayWindow, "EWayBill") = True Then
                            AddAddressBar("Tools->" & strSelText)
                            LoadForm(strSelText)

                        End If
                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 7)
                End If

                Return True
            Case "Transaction Transformation"
                If bForward Then
                    If bNew Then
                        ' The permission key here has no space, although the case label compared
                        ' against the space-stripped caption does.
                        If CheckUserPermission(UserActivity.DisplayWindow, "TransactionTransformation") = True Then
                            AddAddressBar("Tools->" & strSelText)
                            LoadForm(strSelText)

                        End If
                    End If

                Else
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 7)
                End If

                Return True

            ' End terminates the whole application at once, so the function never returns and the
            ' later voucher dispatch is never reached.
            Case "Exit"
                End

            Case Else
                ' Any caption not named above is treated as a voucher type. When the caller gave
                ' no VchtypeID, it is taken from the selected row's second cell, but only if that
                ' value is positive. For example, a cell value of 0 leaves VchtypeID at 0.
                If VchtypeID = 0 Then
                    If Val(DGVExplorer.SelectedRows(0).Cells(1).Value.ToString) > 0 Then
                        VchtypeID = Val(DGVExplorer.SelectedRows(0).Cells(1).Value.ToString)
                    End If
                End If

        End Select
        ' This is reached only from Case Else, because every named case returns or ends the
        ' program. SelID is either the caller's value or the ParentID found above.
        Select Case SelID
            ' Only these parent IDs open a voucher form. For example, SelID 15 matches the 14 To
            ' 20 range, while SelID 12 matches nothing, falls through, and the function returns
            ' False.
            Case 1 To 11, 14 To 20, 40 To 46, 57, 65, 77, 88, 90, 102, 1005

                If bForward Then
                    If bNew Then
                        ' An empty form name plus the voucher type ID and parent ID lets LoadForm
                        ' pick the voucher entry form from the IDs.
                        LoadForm("", , , , VchtypeID, SelID)

                    End If
                Else
                    ' Going back from a voucher returns to the main menu at index 2.
                    FillExplorerMenuArrayToGrid(gStrMainMenu, 2)
                End If

                Return True

        End Select
        ' This is reached when the caption matched no named case and SelID matched no listed
        ' value. The function returns False because no result was ever assigned.
        Exit Function

ErrLine:
        ' Every runtime error in the function lands here, for example a missing selected row or a
        ' failed lookup. The error text is shown as an informational message rather than passed to
        ' the caller.
        MsgBox(Err.Description, MsgBoxStyle.Information)
        ' The cursor is put back to the default so that a failure part-way through does not leave
        ' a changed cursor on screen. The function then returns False.
        Me.Cursor = Cursors.Default
        Exit Function
Resume

    End Function

End Class
