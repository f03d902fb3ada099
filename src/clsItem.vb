' Carries one stock item between the item master window, tblItemMaster and the item's base-unit
' rows in tblItemStock. A constructor fills the private fields from the window, from the database
' by ItemID, or with empty defaults. FetchValues pushes the fields back into the window, and Save
' writes them to the database. BatchDetails is the shared list that Save turns into stock rows, so
' callers fill it before calling Save. The window constructor stores free texts with quotes
' doubled, and Save undoes that before binding parameters.
Imports CoreFunctions.sqlControl
Imports System.Data.SqlClient

Public Class clsItem
    ''' <summary>
    ''' FILLBATCHCODE compares BatchMode against two of this object's members.
    ''' </summary>
    Public BatchModes As clsBatchModes
    ''' <summary>
    ''' Save writes each entry as a base-unit stock row of the item. FILLBATCHCODE replaces the list
    ''' with an empty one before reading.
    ''' </summary>
    Public BatchDetails As New List(Of clsBatchDetails)
    Private _Manufacturer As Integer

    ''' <summary>
    ''' Every constructor sets this to the same value as MnfID. Save sends it as text, so 12 becomes
    ''' "12", to the Manufacturer column.
    ''' </summary>
    Protected Property Manufacturer As Integer
        Get
            Return _Manufacturer
        End Get
        Set(ByVal value As Integer)
            _Manufacturer = value
        End Set
    End Property
    Private _MnfID As Integer
    Private Property MnfID As Integer
        Get
            Return _MnfID
        End Get
        Set(ByVal value As Integer)
            _MnfID = value
        End Set
    End Property
    Private _ItemCode As String
    Private Property ItemCode As String
        Get
            Return _ItemCode
        End Get
        Set(ByVal value As String)
            _ItemCode = value
        End Set
    End Property
    Private _ItemName As String
    Private Property ItemName As String
        Get
            Return _ItemName
        End Get
        Set(ByVal value As String)
            _ItemName = value
        End Set
    End Property
    ''' <summary>
    ''' ItemCode is private, so this is the only way outside code reads it.
    ''' </summary>
    Public Function GetItemCode() As String
        Return ItemCode
    End Function
    Private _DepartmentID As Integer
    Private Property DepartmentID As Integer
        Get
            Return _DepartmentID
        End Get
        Set(ByVal value As Integer)
            _DepartmentID = value
        End Set
    End Property
    Private _CategoryID As Integer
    Private Property CategoryID As Integer
        Get
            Return _CategoryID
        End Get
        Set(ByVal value As Integer)
            _CategoryID = value
        End Set
    End Property
    Private _PGID As Integer
    Private Property PGID As Integer
        Get
            Return _PGID
        End Get
        Set(ByVal value As Integer)
            _PGID = value
        End Set
    End Property
    Private _HSNID As Integer
    Private Property HSNID As Integer
        Get
            Return _HSNID
        End Get
        Set(ByVal value As Integer)
            _HSNID = value
        End Set
    End Property
    ''' <summary>
    ''' Unit is the unit name shown in the combo, and UNITID below is the numeric key of the same
    ''' unit.
    ''' </summary>
    Private _Unit As String
    Private Property Unit As String
        Get
            Return _Unit
        End Get
        Set(ByVal value As String)
            _Unit = value
        End Set
    End Property
    Private _UNITID As Integer
    Private Property UNITID As Integer
        Get
            Return _UNITID
        End Get
        Set(ByVal value As Integer)
            _UNITID = value
        End Set
    End Property
    ''' <summary>
    ''' Filled from the combo's ItemDataString or from tblunit through the join. Save never writes
    ''' it.
    ''' </summary>
    Private _NoOFUnit As String
    Private Property NoOFUnit As String
        Get
            Return _NoOFUnit
        End Get
        Set(ByVal value As String)
            _NoOFUnit = value
        End Set
    End Property
    Private _ROL As Double
    Private Property ROL As Double
        Get
            Return _ROL
        End Get
        Set(ByVal value As Double)
            _ROL = value
        End Set
    End Property
    Private _MinQty As Double
    Private Property MinQty As Double
        Get
            Return _MinQty
        End Get
        Set(ByVal value As Double)
            _MinQty = value
        End Set
    End Property
    Private _MaxQty As Double
    Private Property MaxQty As Double
        Get
            Return _MaxQty
        End Get
        Set(ByVal value As Double)
            _MaxQty = value
        End Set
    End Property
    Private _MinRate As Double
    Private Property MinRate As Double
        Get
            Return _MinRate
        End Get
        Set(ByVal value As Double)
            _MinRate = value
        End Set
    End Property
    Private _MaxRate As Double
    Private Property MaxRate As Double
        Get
            Return _MaxRate
        End Get
        Set(ByVal value As Double)
            _MaxRate = value
        End Set
    End Property
    Private _Rack As String
    Private Property Rack As String
        Get
            Return _Rack
        End Get
        Set(ByVal value As String)
            _Rack = value
        End Set
    End Property
    Private _AgentCommPer As Double
    Private Property AgentCommPer As Double
        Get
            Return _AgentCommPer
        End Get
        Set(ByVal value As Double)
            _AgentCommPer = value
        End Set
    End Property
    Private _Coolie As Double
    Private Property Coolie As Double
        Get
            Return _Coolie
        End Get
        Set(ByVal value As Double)
            _Coolie = value
        End Set
    End Property
    Private _PLUNO As String
    Private Property PLUNO As String
        Get
            Return _PLUNO
        End Get
        Set(ByVal value As String)
            _PLUNO = value
        End Set
    End Property
    Private _ProductType As String
    Private Property ProductType As String
        Get
            Return _ProductType
        End Get
        Set(ByVal value As String)
            _ProductType = value
        End Set
    End Property
    ''' <summary>
    ''' This is the position selected in the product type combo, not a table key. FetchValues
    ''' restores it as SelectedIndex.
    ''' </summary>
    Private _ProductTypeID As Integer
    Private Property ProductTypeID As Integer
        Get
            Return _ProductTypeID
        End Get
        Set(ByVal value As Integer)
            _ProductTypeID = value
        End Set
    End Property
    Private _Description As String
    Private Property Description As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
    Private _ItemNameUniCode As String
    Private Property ItemNameUniCode As String
        Get
            Return _ItemNameUniCode
        End Get
        Set(ByVal value As String)
            _ItemNameUniCode = value
        End Set
    End Property
    Private _ItemCodeUniCode As String
    Private Property ItemCodeUniCode As String
        Get
            Return _ItemCodeUniCode
        End Get
        Set(ByVal value As String)
            _ItemCodeUniCode = value
        End Set
    End Property
    Private _ActiveStatus As Integer
    Private Property ActiveStatus As Integer
        Get
            Return _ActiveStatus
        End Get
        Set(ByVal value As Integer)
            _ActiveStatus = value
        End Set
    End Property
    Private _UPC As String
    Private Property UPC As String
        Get
            Return _UPC
        End Get
        Set(ByVal value As String)
            _UPC = value
        End Set
    End Property
    Private _BatchMode As String
    Private Property BatchMode As String
        Get
            Return _BatchMode
        End Get
        Set(ByVal value As String)
            _BatchMode = value
        End Set
    End Property
    ''' <summary>
    ''' Only the window constructor sets this. The database constructor does not read it, and Save
    ''' does not write it.
    ''' </summary>
    Private _BatchModeIndex As Integer
    Private Property BatchModeIndex As Integer
        Get
            Return _BatchModeIndex
        End Get
        Set(ByVal value As Integer)
            _BatchModeIndex = value
        End Set
    End Property
    Private _BlnExpiry As Integer
    Private Property BlnExpiry As Integer
        Get
            Return _BlnExpiry
        End Get
        Set(ByVal value As Integer)
            _BlnExpiry = value
        End Set
    End Property
    ''' <summary>
    ''' A value of 2 means the item is counted (NOS), and 1 means it is weighed.
    ''' </summary>
    Private _IntNoOrWeight As Integer
    Private Property IntNoOrWeight As Integer
        Get
            Return _IntNoOrWeight
        End Get
        Set(ByVal value As Integer)
            _IntNoOrWeight = value
        End Set
    End Property
    Private _UserID As Integer
    Private Property UserID As Integer
        Get
            Return _UserID
        End Get
        Set(ByVal value As Integer)
            _UserID = value
        End Set
    End Property
    Private _SystemName As String
    Private Property SystemName As String
        Get
            Return _SystemName
        End Get
        Set(ByVal value As String)
            _SystemName = value
        End Set
    End Property
    Private _LastUpdateDate As Date
    Private Property LastUpdateDate As Date
        Get
            Return _LastUpdateDate
        End Get
        Set(ByVal value As Date)
            _LastUpdateDate = value
        End Set
    End Property
    Private _LastUpdateTime As Date
    Private Property LastUpdateTime As Date
        Get
            Return _LastUpdateTime
        End Get
        Set(ByVal value As Date)
            _LastUpdateTime = value
        End Set
    End Property
    Private _ItemID As Long
    Private Property ItemID As Long
        Get
            Return _ItemID
        End Get
        Set(ByVal value As Long)
            _ItemID = value
        End Set
    End Property
    Private _Notes As String
    Private Property Notes As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property

    ''' <summary>
    ''' Starts an item with zero ids and empty texts, stamped with the current user, machine and
    ''' moment.
    ''' </summary>
    Sub New()
        ItemID = 0
        MnfID = 0
        Me.Manufacturer = 0
        ItemCode = ""
        ItemName = ""
        DepartmentID = 0
        CategoryID = 0
        PGID = 0
        HSNID = 0
        Unit = ""
        UNITID = 0
        NoOFUnit = 0
        ROL = 0.0
        MinQty = 0.0
        MaxQty = 0.0
        MinRate = 0.0
        MaxRate = 0.0
        Rack = ""
        AgentCommPer = 0.0
        Coolie = 0.0
        PLUNO = ""
        ProductType = ""
        ProductTypeID = 0
        Description = ""
        ItemNameUniCode = ""
        ItemCodeUniCode = ""
        ActiveStatus = 0
        UPC = ""
        BatchMode = ""
        BatchModeIndex = 0
        BlnExpiry = 0
        IntNoOrWeight = 0
        Notes = 0
        ' The user and machine names come from DCSApp, so every save records who wrote the row and
        ' from where.
        UserID = DCSApp.strUserID
        SystemName = DCSApp.StrComputerName
        ' Now is formatted to date-only text and converted back to a Date, which drops the time,
        ' so the value holds midnight of today.
        LastUpdateDate = Format(Now(), "dd/MMM/yyyy")
        ' The time-only text converts to a Date whose clock part is the current time. Save uses
        ' only that TimeOfDay.
        LastUpdateTime = Format(Now(), "HH:mm:ss")
    End Sub
    ''' <summary>
    ''' Reads every field from the item master window's controls. Combo ids come from ItemData at
    ''' each combo's selected index.
    ''' </summary>
    Sub New(ByVal frm As frmItemMaster)
        With frm
            ' The code box's Tag holds the loaded item's id. An empty Tag gives Val 0, which Save
            ' treats as a new item.
            Me.ItemID = Val(.txtItemCode.Tag.ToString)
            Me.MnfID = .cmbmanufacturer.ItemData(.cmbmanufacturer.SelectedIndex)
            ' Manufacturer mirrors MnfID here as in the other constructors.
            Me.Manufacturer = Me.MnfID
            Me.ItemCode = .txtItemCode.Text
            Me.ItemName = .txtItemName.Text
            Me.DepartmentID = .cmbDepartment.ItemData(.cmbDepartment.SelectedIndex)
            Me.CategoryID = .cmbcategory.ItemData(.cmbcategory.SelectedIndex)
            Me.PGID = .cmbProductGroup.ItemData(.cmbProductGroup.SelectedIndex)
            Me.HSNID = .cmbHSN.ItemData(.cmbHSN.SelectedIndex)
            Me.Unit = .cmbUnit.SelectedItem.ToString
            Me.UNITID = .cmbUnit.ItemData(.cmbUnit.SelectedIndex)
            Me.NoOFUnit = .cmbUnit.ItemDataString(.cmbUnit.SelectedIndex)
            ' Val reads the leading number and ignores the rest, so "12kg" gives 12 and an empty
            ' box gives 0.
            Me.ROL = Val(.txtROL.Text.ToString)
            Me.MinQty = Val(.txtMinQty.Text.ToString)
            Me.MaxQty = Val(.txtMaxQty.Text.ToString)
            Me.MinRate = Val(.txtMinRate.Text.ToString)
            Me.MaxRate = Val(.txtMaxRate.Text.ToString)
            ' Quotes are doubled here, so "A'1" is held as "A''1". Save's Plain reverses this.
            ' ItemCode, ItemName and ProductType are kept as typed.
            Me.Rack = Replace(.TxtRack.Text.ToString, "'", "''")
            Me.AgentCommPer = Val(.txtAgentCommission.Text.ToString)
            Me.Coolie = Val(.txtAddCharges.Text)
            Me.PLUNO = Replace(.txtPartCode.Text.ToString, "'", "''")
            Me.ProductType = .cmbProductType.Text
            ' The combo position is stored, not an id, matching how FetchValues restores it.
            Me.ProductTypeID = .cmbProductType.SelectedIndex
            Me.Description = Replace(.txtProductDescription.Text.ToString, "'", "''")
            Me.ItemNameUniCode = Replace(.txtItemNameUnicode.Text.ToString, "'", "''")
            Me.ItemCodeUniCode = Replace(.txtItemCodeUniCode.Text.ToString, "'", "''")
            ' The toggle states become 1 or 0 for the integer columns.
            Me.ActiveStatus = IIf(.tgsActive.Checked, 1, 0)
            Me.UPC = Replace(.txtUPC.Text.ToString, "'", "''")
            ' The mode text is trimmed, so surrounding spaces never reach the BatchMode column.
            Me.BatchMode = Trim(.cmbBatchMode.SelectedItem.ToString)
            Me.BatchModeIndex = Val(.cmbBatchMode.SelectedIndex)
            Me.BlnExpiry = IIf(.tgsExpiry.Checked, 1, 0)
            ' The check is case-insensitive through ToUpper. "nos-num" gives 2, "Weight" gives 1,
            ' and an empty box gives 1.
            Me.IntNoOrWeight = If(.cboMeasurement.Text.ToUpper = "NOS" Or .cboMeasurement.Text.ToUpper = "NOS-NUM", 2, 1)
            Me.Notes = Replace(.txtNotes.Text.ToString, "'", "''")
            Me.UserID = DCSApp.strUserID
            Me.SystemName = DCSApp.StrComputerName
            Me.LastUpdateDate = Format(Now(), "dd/MMM/yyyy")
            Me.LastUpdateTime = Format(Now(), "HH:mm:ss")
        End With
    End Sub
    ''' <summary>
    ''' Loads the item with this id from tblItemMaster, plus NoOFUnit from its unit row.
    ''' </summary>
    Sub New(ByVal ItemID As Long)
        Dim cls As New sqlControl
        ' ItemID is a Long, so only digits are joined into the SQL. The left join still returns an
        ' item that has no matching tblunit row.
        cls.Open("Select i.*, u.NoOFUnit From tblItemMaster as i left outer join tblunit as u on i.unitid=u.unitid Where ItemID=" & ItemID)
        ' When no row matches, no constructor default runs. The string fields stay Nothing, the
        ' numbers 0 and the dates Date.MinValue.
        If Not cls.eof Then
            Me.ItemID = cls.Item("ItemID")
            Me.MnfID = cls.Item("MnfID")
            Me.Manufacturer = MnfID
            Me.ItemCode = cls.Item("ItemCode")
            Me.ItemName = cls.Item("ItemName")
            Me.DepartmentID = cls.Item("DepartmentID")
            Me.CategoryID = cls.Item("CategoryID")
            Me.PGID = cls.Item("PGID")
            Me.HSNID = cls.Item("HSNID")
            Me.Unit = cls.Item("Unit")
            Me.UNITID = cls.Item("UNITID")
            ' NoOFUnit comes from the joined tblunit row. All the other columns come from
            ' tblItemMaster.
            Me.NoOFUnit = cls.Item("NoOFUnit")
            Me.ROL = cls.Item("ROL")
            Me.MinQty = cls.Item("MinQty")
            Me.MaxQty = cls.Item("MaxQty")
            Me.MinRate = cls.Item("MinRate")
            Me.MaxRate = cls.Item("MaxRate")
            Me.Rack = cls.Item("Rack")
            Me.AgentCommPer = cls.Item("AgentCommPer")
            Me.Coolie = cls.Item("Coolie")
            Me.PLUNO = cls.Item("PLUNO")
            Me.ProductType = cls.Item("ProductType")
            Me.ProductTypeID = cls.Item("ProductTypeID")
            Me.Description = cls.Item("Description")
            Me.ItemNameUniCode = cls.Item("ItemNameUniCode")
            Me.ItemCodeUniCode = cls.Item("ItemCodeUniCode")
            Me.ActiveStatus = cls.Item("ActiveStatus")
            Me.UPC = cls.Item("UPC")
            ' BatchModeIndex is not among the columns read, so it stays 0 for a loaded item.
            Me.BatchMode = cls.Item("BatchMode")
            Me.BlnExpiry = cls.Item("BlnExpiry")
            Me.Notes = cls.Item("Notes")
            Me.IntNoOrWeight = cls.Item("IntNoOrWeight")
            Me.UserID = cls.Item("UserID")
            Me.SystemName = cls.Item("SystemName")
            Me.LastUpdateDate = cls.Item("LastUpdateDate")
            Me.LastUpdateTime = cls.Item("LastUpdateTime")
        End If
    End Sub
    ''' <summary>
    ''' Shows the fields in the item master window, mirroring the window constructor so the form can
    ''' later be read back.
    ''' </summary>
    Sub FetchValues(ByVal frm As frmItemMaster)
        With frm
            ' The id goes into the code box's Tag, which the window constructor reads back through
            ' Val.
            .txtItemCode.Tag = Me.ItemID
            .txtItemCode.Text = Me.ItemCode
            .txtItemName.Text = Me.ItemName
            ' Numeric fields become text through implicit conversion, so 0 shows as "0".
            .txtROL.Text = Me.ROL
            .txtMinQty.Text = Me.MinQty
            .txtMaxQty.Text = Me.MaxQty
            .txtMinRate.Text = Me.MinRate
            ' The combos are positioned by the stored ids rather than by their texts.
            .cmbmanufacturer.SelectItem(Val(Me.MnfID))
            .cmbProductGroup.SelectItem(Val(Me.PGID))
            .cmbHSN.SelectItem(Val(Me.HSNID))
            .cmbUnit.SelectItem(Val(Me.UNITID))
            .cmbcategory.SelectItem(Val(Me.CategoryID))
            .cmbDepartment.SelectItem(Val(Me.DepartmentID))
            .txtMaxRate.Text = Me.MaxRate
            .TxtRack.Text = Me.Rack
            .txtAgentCommission.Text = Me.AgentCommPer
            .txtAddCharges.Text = Me.Coolie
            .txtPartCode.Text = Me.PLUNO
            .txtProductDescription.Text = Me.Description
            .txtItemNameUnicode.Text = Me.ItemNameUniCode
            .txtItemCodeUniCode.Text = Me.ItemCodeUniCode
            .txtNotes.Text = Me.Notes
            ' The photo box is tagged NOIMAGE first. ImageSave.RetriveBinaryImage is then called
            ' with the item's id, its code, the "Item" kind and the box.
            .PtbPhoto.Tag = "NOIMAGE"
            ImageSave.RetriveBinaryImage(Me.ItemID, Me.ItemCode, "Item", .PtbPhoto, True)
            ' ActiveStatus 0 leaves the toggle off, and any other value turns it on.
            .tgsActive.Checked = IIf(Me.ActiveStatus.ToString = 0, False, True)
            Dim StrData As String = Me.BlnExpiry.ToString
            Select Case StrData
                Case ""
                    Dim Bln As Boolean = False
                    .tgsExpiry.Checked = False
                Case Else
                    ' Any nonzero BlnExpiry checks the expiry toggle.
                    .tgsExpiry.Checked = IIf(Me.BlnExpiry = 0, False, True)
            End Select
            ' Once expiry is on, the toggle is disabled, so a loaded item with expiry cannot have
            ' it switched off from this window.
            If .tgsExpiry.Checked Then .tgsExpiry.Enabled = False
            .txtUPC.Text = Me.UPC
            ' An empty stored mode puts "0" in the combo text. Otherwise the stored mode text is
            ' shown.
            .cmbBatchMode.Text = IIf(Me.BatchMode.ToString = "", 0, Me.BatchMode)
            ' When the text matches no list entry (SelectedIndex below 0), the stored mode is
            ' added to the list and set again. An older or unlisted mode still shows this way.
            If .cmbBatchMode.Text = "" Or .cmbBatchMode.SelectedIndex < 0 Then
                .cmbBatchMode.Items.Add(Me.BatchMode.ToString)
                .cmbBatchMode.Text = IIf(Me.BatchMode.ToString = "", 0, Me.BatchMode)
            End If
            ' ProductTypeID holds a combo position, so it is applied straight as SelectedIndex.
            .cmbProductType.SelectedIndex = Val(Me.ProductTypeID)
            If IsDBNull(Me.IntNoOrWeight) = False Then
                ' 2 shows as "NOS" and every other value as "WEIGHT", the reverse of the window
                ' constructor's mapping.
                If Val(Me.IntNoOrWeight) = 2 Then
                    .cboMeasurement.Text = "NOS"
                Else
                    .cboMeasurement.Text = "WEIGHT"
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds batch data for the item from tblItemStock, only when BatchMode matches one of the
    ''' two modes listed in the Select Case. Any failure is reported in a message box instead of
    ''' being thrown.
    ''' </summary>
    Private Function FILLBATCHCODE(Optional ByVal i As Integer = 0)
        Try
            Dim cls As New sqlControl
            ' The list is emptied before the mode check, so for any other mode it stays empty.
            BatchDetails = New List(Of clsBatchDetails)
            Select Case BatchMode
                Case BatchModes.NormalItem, BatchModes.BoardRateProductSingleBarcode
                    ' Rows are ordered by UNITID, so the first row read is the item's lowest unit,
                    ' normally the base unit 0.
                    cls.Open("select * from tblItemStock where itemid =" & Val(ItemID) & "  ORDER BY UNITID ")
                    If Not cls.eof Then
                        ' A clsBatchDetails is built from the first row's group, stock id, batch
                        ' code, rates and rate percents, with DiscMode passed through Val.
                        Dim clsB As New clsBatchDetails(True, cls.Item("ItemStockGroupID"), cls.Item("ItemStockID"), cls.Item("BatchCode"), cls.Item("MRP"), cls.Item("Prate"), cls.Item("Srate1"), cls.Item("Srate2"), cls.Item("Srate3"), cls.Item("Srate4"), cls.Item("Srate5"), Val(cls.Item("DiscMode")), cls.Item("Srate1Per"), cls.Item("Srate2Per"), cls.Item("Srate3Per"), cls.Item("Srate4Per"), cls.Item("Srate5Per"))
                    End If
            End Select
        Catch ex As Exception
            ' The message box title is the product name from settings.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function
    ''' <summary>
    ''' Writes the item to tblItemMaster: a new row under the next ItemID, or in edit mode the row of
    ''' ItemID. Each entry of BatchDetails then becomes the item's base-unit stock row (UnitID 0) in
    ''' tblItemStock: an entry with an ItemStockID has that row's rates rewritten (its batch code
    ''' stays), any other is a new stock group whose batch code, left empty, is "BATCH" and the item
    ''' id, as the other windows name a batch when none is given. It all runs in one transaction;
    ''' False when any part was not written.
    ''' </summary>
    Public Function Save(ByVal blnEditMode As Boolean) As Boolean
        Dim cn As New sqlControl
        ' The form constructor keeps the free texts as SQL literals (quotes doubled); the parameters
        ' take them plain.
        Dim Plain = Function(ByVal s As String) (s & "").Replace("''", "'")
        ' Any exception below rolls back the transaction and returns False through the Catch.
        Try
            ' A new id is drawn when not editing or when the item has no id yet. In edit mode the
            ' Update then targets that fresh id, and the row-count check below decides the result.
            If blnEditMode = False Or ItemID <= 0 Then ItemID = GetMaxID("tblItemMaster", "ItemID", "", "")
            ' From here on every statement on cn is part of one transaction, ended by CommitTrans
            ' or RollbackTrans.
            cn.BeginTrans = True
            cn.AddParam("@ItemID", ItemID)
            cn.AddParam("@ItemCode", ItemCode)
            cn.AddParam("@ItemName", ItemName)
            cn.AddParam("@MNFID", MnfID)
            ' The Manufacturer column takes the manufacturer id as text, for example "12".
            cn.AddParam("@Manufacturer", Manufacturer.ToString)
            cn.AddParam("@DepartmentID", DepartmentID)
            cn.AddParam("@CategoryID", CategoryID)
            cn.AddParam("@PGID", PGID)
            cn.AddParam("@HSNID", HSNID)
            cn.AddParam("@Unit", Unit)
            cn.AddParam("@UnitID", UNITID)
            cn.AddParam("@ROL", ROL)
            cn.AddParam("@MinQty", MinQty)
            cn.AddParam("@MaxQty", MaxQty)
            cn.AddParam("@MinRate", MinRate)
            cn.AddParam("@MaxRate", MaxRate)
            ' Plain turns any pair of quotes into one whatever its source, so a value truly
            ' holding two quotes in a row loses one.
            cn.AddParam("@Rack", Plain(Rack))
            cn.AddParam("@AgentCommPer", AgentCommPer)
            cn.AddParam("@Coolie", Coolie)
            cn.AddParam("@PLUNo", Plain(PLUNO))
            cn.AddParam("@ProductType", ProductType)
            cn.AddParam("@ProductTypeID", ProductTypeID)
            cn.AddParam("@Description", Plain(Description))
            cn.AddParam("@ItemNameUniCode", Plain(ItemNameUniCode))
            cn.AddParam("@ItemCodeUniCode", Plain(ItemCodeUniCode))
            cn.AddParam("@ActiveStatus", ActiveStatus)
            cn.AddParam("@UPC", Plain(UPC))
            cn.AddParam("@BatchMode", BatchMode)
            cn.AddParam("@BlnExpiry", BlnExpiry)
            cn.AddParam("@IntNoOrWeight", IntNoOrWeight)
            cn.AddParam("@Notes", Plain(Notes))
            cn.AddParam("@UserID", UserID)
            cn.AddParam("@SystemName", SystemName)
            ' Only the calendar date is sent, so the time part never reaches LastUpdateDate.
            cn.AddParam("@LastUpdateDate", LastUpdateDate.Date)
            ' Only the clock time is kept, on a fixed 1900-01-01 date. A property time of 14:05:07
            ' is sent as 1900-01-01 14:05:07 whatever date part it held.
            cn.AddParam("@LastUpdateTime", New Date(1900, 1, 1).Add(LastUpdateTime.TimeOfDay))
            ' The same parameter set serves both statements. The insert adds ItemID as a column,
            ' and the update uses it only in the where clause.
            If blnEditMode Then
                cn.Execute("Update tblItemMaster set ItemCode=@ItemCode,ItemName=@ItemName,MNFID=@MNFID,Manufacturer=@Manufacturer,DepartmentID=@DepartmentID,CategoryID=@CategoryID,PGID=@PGID,HSNID=@HSNID," &
                           "Unit=@Unit,UnitID=@UnitID,ROL=@ROL,MinQty=@MinQty,MaxQty=@MaxQty,MinRate=@MinRate,MaxRate=@MaxRate,Rack=@Rack,AgentCommPer=@AgentCommPer,Coolie=@Coolie,PLUNo=@PLUNo," &
                           "ProductType=@ProductType,ProductTypeID=@ProductTypeID,Description=@Description,ItemNameUniCode=@ItemNameUniCode,ItemCodeUniCode=@ItemCodeUniCode,ActiveStatus=@ActiveStatus,UPC=@UPC," &
                           "BatchMode=@BatchMode,BlnExpiry=@BlnExpiry,IntNoOrWeight=@IntNoOrWeight,Notes=@Notes,UserID=@UserID,SystemName=@SystemName,LastUpdateDate=@LastUpdateDate,LastUpdateTime=@LastUpdateTime where ItemID=@ItemID")
            Else
                cn.Execute("Insert into tblItemMaster (ItemID,ItemCode,ItemName,MNFID,Manufacturer,DepartmentID,CategoryID,PGID,HSNID,Unit,UnitID,ROL,MinQty,MaxQty,MinRate,MaxRate,Rack,AgentCommPer,Coolie,PLUNo," &
                           "ProductType,ProductTypeID,Description,ItemNameUniCode,ItemCodeUniCode,ActiveStatus,UPC,BatchMode,BlnExpiry,IntNoOrWeight,Notes,UserID,SystemName,LastUpdateDate,LastUpdateTime) values (" &
                           "@ItemID,@ItemCode,@ItemName,@MNFID,@Manufacturer,@DepartmentID,@CategoryID,@PGID,@HSNID,@Unit,@UnitID,@ROL,@MinQty,@MaxQty,@MinRate,@MaxRate,@Rack,@AgentCommPer,@Coolie,@PLUNo," &
                           "@ProductType,@ProductTypeID,@Description,@ItemNameUniCode,@ItemCodeUniCode,@ActiveStatus,@UPC,@BatchMode,@BlnExpiry,@IntNoOrWeight,@Notes,@UserID,@SystemName,@LastUpdateDate,@LastUpdateTime)")
            End If
            ' When cn reports no affected rows, the master write is rolled back. No stock rows are
            ' then attempted.
            If cn.RecordCount <= 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                cn.RollbackTrans = True
                Return False
            End If

            ' Each batch entry is written after the master row, inside the same transaction.
            For Each Batch As clsBatchDetails In BatchDetails
                ' A blank batch code becomes "BATCH" plus the item id, so item 57 gets "BATCH57".
                If Trim(Batch.BatchCode & "") = "" Then Batch.BatchCode = "BATCH" & ItemID
                ' Single precision rates go in as decimals, so 12.3 is stored as 12.3.
                cn.AddParam("@ItemID", ItemID)
                cn.AddParam("@MRP", CDec(Batch.MRP))
                cn.AddParam("@Prate", CDec(Batch.Prate))
                cn.AddParam("@Srate1", CDec(Batch.Srate1))
                cn.AddParam("@Srate2", CDec(Batch.Srate2))
                cn.AddParam("@Srate3", CDec(Batch.Srate3))
                cn.AddParam("@Srate4", CDec(Batch.Srate4))
                cn.AddParam("@Srate5", CDec(Batch.Srate5))
                cn.AddParam("@Srate1Per", CDec(Batch.Srate1Per))
                cn.AddParam("@Srate2Per", CDec(Batch.Srate2Per))
                cn.AddParam("@Srate3Per", CDec(Batch.Srate3Per))
                cn.AddParam("@Srate4Per", CDec(Batch.Srate4Per))
                cn.AddParam("@Srate5Per", CDec(Batch.Srate5Per))
                cn.AddParam("@DiscMode", Batch.DiscMode)
                ' A positive ItemStockID means the row exists and only its rates change. Zero or
                ' less means a new stock group is inserted.
                If Batch.ItemStockID > 0 Then
                    cn.AddParam("@ItemStockID", Batch.ItemStockID)
                    ' Crate takes the purchase rate too. Matching on ItemID as well as ItemStockID
                    ' leaves any other item's row untouched, which then fails the row-count check.
                    cn.Execute("Update tblItemStock set MRP=@MRP,Prate=@Prate,Crate=@Prate,Srate1=@Srate1,Srate2=@Srate2,Srate3=@Srate3,Srate4=@Srate4,Srate5=@Srate5," &
                               "Srate1Per=@Srate1Per,Srate2Per=@Srate2Per,Srate3Per=@Srate3Per,Srate4Per=@Srate4Per,Srate5Per=@Srate5Per,DiscMode=@DiscMode where ItemStockID=@ItemStockID and ItemID=@ItemID")
                Else
                    ' A new stock group with the next batch number; the base row carries the unit name and
                    ' empty packet and box links, as the batch window writes it.
                    Batch.ItemStockGroupID = GetMaxID("tblItemStock", "ItemStockGroupId", "", "")
                    ' BatchUnique is the batch code with quotes removed, so "A'B" becomes "AB".
                    ' BatchCode keeps the quote.
                    cn.AddParam("@BatchUnique", Batch.BatchCode.Replace("'", ""))
                    cn.AddParam("@BatchCode", Batch.BatchCode)
                    ' New batches expire one year from today, so a batch saved on 10 March expires
                    ' on 10 March next year.
                    cn.AddParam("@Expirydate", DateAdd(DateInterval.Year, 1, Date.Today))
                    cn.AddParam("@Unit1", Unit)
                    cn.AddParam("@GroupID", Batch.ItemStockGroupID)
                    ' The batch number is the highest BatchID plus one across all stock rows, so
                    ' 40 gives 41 and an empty table gives 1. Val of a blank result is 0.
                    cn.AddParam("@BatchID", Val(GetTableValue("tblItemStock", "isnull(Max(BatchID),0)+1") & ""))
                    ' The literals fix the base-row shape: UnitID 0, Unit1Conv 1, other
                    ' conversions and mrpper 0, empty serials and unit links, active, and quantity
                    ' 0.
                    cn.Execute("Insert into tblItemStock (ItemID,BatchUnique,BatchCode,MRP,Prate,Crate,CRateTaxInclusive,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per," &
                               "mrpper,Unit1Conv,Unit2Conv,Unit3Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode,Unit2BatchUnique,Unit3BatchUnique,Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,BatchID,qty) values (" &
                               "@ItemID,@BatchUnique,@BatchCode,@MRP,@Prate,@Prate,0,@Srate1,@Srate2,@Srate3,@Srate4,@Srate5,@Srate1Per,@Srate2Per,@Srate3Per,@Srate4Per,@Srate5Per," &
                               "0,1,0,0,@Expirydate,'','','',0,@DiscMode,'','',@Unit1,'','',1,@GroupID,@BatchID,0)")
                End If
                ' Any stock row that is not written undoes the whole save, master row included.
                If cn.RecordCount <= 0 Then
                    MsgBox("Unable to update to  Database tables" & cn.Exception)
                    cn.RollbackTrans = True
                    Return False
                End If
            Next
            ' The commit runs only after the master row and every batch row were written.
            cn.CommitTrans = True
            ' The result is True only when cn recorded no exception text.
            Return cn.Exception = ""
        Catch ex As Exception
            ' The rollback runs before the message, so nothing from this save remains once the
            ' user sees the error.
            cn.RollbackTrans = True
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try
    End Function
End Class
