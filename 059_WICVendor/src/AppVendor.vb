' Extends Vendor_App so vendor data can be kept in the APPVENDOR table alongside a follow-up
' activity id. The constructor runs InitObject to retarget and extend the inherited field
' mappings, and a caller then usually fills the object from an existing Vendor_App through Copy.
' Copy never touches FollowUpActivityId, so that value must be set on its own.
Imports DRALENIA.BPDS.DataAccess

Public Class AppVendor

    Inherits Vendor_App

#Region "Private Variables"

    ''' <summary>
    ''' Backing field for FollowUpActivityId; as an Integer it reads 0 until assigned.
    ''' </summary>
    Private mFollowUpActivityId As Integer

#End Region

#Region "Public Properties"

    Public Property FollowUpActivityId() As Integer
        Get
            Return mFollowUpActivityId
        End Get
        Set(ByVal value As Integer)
            mFollowUpActivityId = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Assigns each listed property of obj to this instance, one at a time. Properties not listed,
    ''' including FollowUpActivityId, keep their current values. obj must not be Nothing, because
    ''' With obj reads its members directly.
    ''' </summary>
    Public Overloads Sub Copy(ByVal obj As Vendor_App)

        With obj
            Me.AccountNumber = .AccountNumber
            Me.AnnualFoodSalesAmount = .AnnualFoodSalesAmount
            Me.AnnualGrossSalesAmount = .AnnualGrossSalesAmount
            Me.AnnualNonFoodSalesAmount = .AnnualNonFoodSalesAmount
            Me.AnnualNonWicFoodSales = .AnnualNonWicFoodSales
            Me.AnnualWicFoodSales = .AnnualWicFoodSales
            Me.AuthorizationDate = .AuthorizationDate
            Me.BankName = .BankName
            Me.BankTransitNumber = .BankTransitNumber
            Me.CashiersCount = .CashiersCount
            Me.CensusTract = .CensusTract
            Me.CheckoutRegisters = .CheckoutRegisters
            Me.ContractEndDate = .ContractEndDate
            Me.ContractStartDate = .ContractStartDate
            Me.CorporateParentId = .CorporateParentId
            Me.CurrentStatus = .CurrentStatus
            Me.Directions = .Directions
            Me.DisqualificationPendingDate = .DisqualificationPendingDate
            Me.Email = .Email
            Me.FaxNumber = .FaxNumber
            Me.FederalTaxNumber = .FederalTaxNumber
            Me.FiscalYearEndDate = .FiscalYearEndDate
            Me.FiscalYearStartDate = .FiscalYearStartDate
            Me.FoodStampAuthNumber = .FoodStampAuthNumber
            Me.FormulaWholesalerId = .FormulaWholesalerId
            Me.GrocerySupplierId = .GrocerySupplierId
            Me.HasElectronicBenefitTransfer = .HasElectronicBenefitTransfer
            Me.HasElectronicScanners = .HasElectronicScanners
            Me.HealthCountryCode = .HealthCountryCode
            Me.HealthId = .HealthId
            Me.InitialContractDate = .InitialContractDate
            Me.IsApplicationPending = .IsApplicationPending
            Me.IsCurrentApplicationPending = .IsCurrentApplicationPending
            Me.IsCurrentlyEnrolled = .IsCurrentlyEnrolled
            Me.IsOpenRequiredHours = .IsOpenRequiredHours
            Me.IsOtherOwnershipStructureSelected = .IsOtherOwnershipStructureSelected
            Me.IsWicFoodRecognizer = .IsWicFoodRecognizer
            Me.KosherFoodCode = .KosherFoodCode
            Me.LastStatusChangeDate = .LastStatusChangeDate
            Me.OtherOwnershipStructureId = .OtherOwnershipStructureId
            Me.OwnershipStructureCode = .OwnershipStructureCode
            Me.PeerGroupCode = .PeerGroupCode
            Me.ReinstateDate = .ReinstateDate
            Me.SquareFootage = .SquareFootage
            Me.StampNumber = .StampNumber
            Me.StateSalesTaxNumber = .StateSalesTaxNumber
            Me.StoreTypeId = .StoreTypeId
            Me.Telephone = .Telephone
            Me.TradeName = .TradeName
            Me.UserId = .UserId
            Me.VendorId = .VendorId
            Me.PharmacyWholesalerId = .PharmacyWholesalerId
            Me.MilkWholesalerId = .MilkWholesalerId
            Me.AreaId = .AreaId
            ' Assigned straight from the source property, like the scalar values above, with no
            ' per-item handling here.
            Me.AddressesAndContacts = .AddressesAndContacts

        End With

    End Sub

    ''' <summary>
    ''' MyBase.New runs before InitObject, so the base object is ready by the time the mappings are
    ''' changed.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        InitObject()

    End Sub

    ''' <summary>
    ''' Runs the base InitObject first so the inherited mappings exist before they are edited. The
    ''' table then becomes APPVENDOR, a FOLLOWUPACTIVITYID mapping is added, and VendorId loses its
    ''' primary key flag and its generator.
    ''' </summary>
    Protected Overrides Sub InitObject()

        MyBase.InitObject()

        FieldMappings.TableName = "APPVENDOR"
        FieldMappings.Add(New FieldMapping("FollowUpActivityId", "FOLLOWUPACTIVITYID", True, "Int32", 7))
        FieldMappings.Item("VendorId").IsPrimaryKey = False
        FieldMappings.Item("VendorId").Generator = Nothing

        ' Load is called only after every edit above, so it receives the added FollowUpActivityId
        ' entry and the changed VendorId settings.
        FieldValues.Load(FieldMappings)

    End Sub

End Class
