' Shows the details of one grocery list, found by its serial number, as a fully expanded tree. The
' caller sets SerialNo, TotalRedemptionValue and RedeemGroceryLists before the form loads. On
' load, the list's details are fetched from the direct distribution service as XML and translated
' into the GroceryListDetails collection, which is then walked to build the tree. Under a single
' root node, each detail gets a distribution item node holding its brand food items, followed by
' the redeemed foods from the redemption entry with the same distribution item ID. Errors while
' fetching are reported by the load handler, while errors while building the tree are reported
' without stopping the load.
Imports DRALENIA.BPDS.Windows.Forms
Imports System.ComponentModel
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.DirectDistribution
Imports System.Text

Public Class frmGroceryListDetails
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Constants "

    Private Const InitialWindowTitle As String = "View Details"
    Private Const HyphenWithSpace As String = " - "
    ''' <summary>
    ''' Prefix for the redemption total shown on the tree's root node.
    ''' </summary>
    Private Const TotalRedemptionValueCaption As String = "Total Redemption Value: "
#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Sent to the service to fetch the details, so it must be set before the form loads.
    ''' </summary>
    Private mSerialNo As String
    ''' <summary>
    ''' Appended after the caption on the root node as supplied, with no formatting of its own.
    ''' </summary>
    Private mTotalRedemptionValue As String

    ''' <summary>
    ''' Used as the loop variables of the For Each loops in AddDetailsToTreeView, so after a loop
    ''' they hold the last element visited.
    ''' </summary>
    Private mGroceryListDetail As New GroceryListDetail
    Private mGroceryListDetails As New GroceryListDetails
    Private mDistributeFood As DistributeFood
    ''' <summary>
    ''' Redemption data from the caller, only read here and matched to each detail by
    ''' DistributionItemID; it must be set before load because the tree loop iterates it.
    ''' </summary>
    Private mRedeemGroceryLists As RedeemGroceryLists
    Private mRedeemGroceryList As RedeemGroceryList

#End Region

#Region " Public Properties "

    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    Public Property TotalRedemptionValue() As String
        Get
            Return mTotalRedemptionValue
        End Get
        Set(ByVal Value As String)
            mTotalRedemptionValue = Value
        End Set
    End Property

    ''' <summary>
    ''' A collection assigned here before load is cleared and refilled by GetGroceryListDetail.
    ''' </summary>
    Public Property GroceryListDetails() As GroceryListDetails
        Get
            Return mGroceryListDetails
        End Get
        Set(ByVal Value As GroceryListDetails)
            mGroceryListDetails = Value
        End Set
    End Property

    Public Property RedeemGroceryLists() As RedeemGroceryLists
        Get
            Return mRedeemGroceryLists
        End Get
        Set(ByVal Value As RedeemGroceryLists)
            mRedeemGroceryLists = Value
        End Set
    End Property

#End Region

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Initializes the interface.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub InitializeInterface()
        Try
            Text = InitialWindowTitle
            ' Fetching must come first, because the tree is built from the collection it fills.
            GetGroceryListDetail()
            AddDetailsToTreeView()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Add Details to Tree view
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub AddDetailsToTreeView()

        Dim lstringBuilder As StringBuilder
        Dim lintIndex As Integer
        Dim ltnWIC As TreeNode
        Dim ltnOthers As TreeNode = Nothing
        Dim ltnParent As TreeNode
        Cursor = Cursors.WaitCursor
        Try
            tvViewDetails.Nodes.Clear()
            ' The root node is made for the first detail only, so its summary text comes from that
            ' detail and every later detail hangs under the same root; with no details the tree
            ' stays empty.
            For Each mGroceryListDetail In GroceryListDetails
                With tvViewDetails
                    If ltnOthers Is Nothing Then
                        ltnOthers = New TreeNode(mGroceryListDetail.GrocerySummaryDetail & Space(1) & _
                                                    TotalRedemptionValueCaption & TotalRedemptionValue)
                        .Nodes.Add(ltnOthers)
                    End If
                    ltnParent = ltnOthers
                    ltnWIC = New TreeNode(mGroceryListDetail.DistributionItemDetail)
                    ltnParent.Nodes.Add(ltnWIC)
                    ' The remaining nodes for this detail go under its distribution item node
                    ' rather than under the root.
                    ltnParent = ltnWIC
                    For Each mDistributeFood In mGroceryListDetail.DistributeFoods
                        ltnParent.Nodes.Add(mDistributeFood.BrandFoodItemDetail)
                    Next mDistributeFood
                    ' The index moves in step with the For Each, so Item(lintIndex) is the same
                    ' entry as mRedeemGroceryList.
                    lintIndex = 0
                    For Each mRedeemGroceryList In mRedeemGroceryLists
                        If mGroceryListDetail.DistributionItemID = mRedeemGroceryList.DistributionItemID Then
                            For Each mDistributeFood In mRedeemGroceryLists.Item(lintIndex).DistributeFoods
                                ' Foods with no units are left out. For 2 units of a brand item
                                ' Milk with a total price of 3.5, the node reads "2 Milk  -
                                ' $3.50", with two spaces from Space(1) plus the hyphen constant;
                                ' the # digits drop a leading zero, so 0.5 shows as $.50.
                                If mDistributeFood.Units > 0 Then
                                    lstringBuilder = New StringBuilder(mDistributeFood.Units.ToString() & Space(1) & _
                                                                        mDistributeFood.BrandFoodItem & _
                                                                        Space(1) & HyphenWithSpace & _
                                                                        Format(mDistributeFood.TotalPrice, "$####.00"))
                                    ltnParent.Nodes.Add(lstringBuilder.ToString)
                                End If
                            Next mDistributeFood
                        End If
                        lintIndex = lintIndex + 1
                    Next mRedeemGroceryList
                    ltnParent = Nothing
                End With
            Next mGroceryListDetail
            ' Expanding every level shows all details without clicking, and HideSelection hides
            ' the highlight when the tree loses focus.
            tvViewDetails.ExpandAll()
            tvViewDetails.HideSelection = True
        Catch ex As Exception
            ' The error is reported through the parent form, or this form when it has none,
            ' rather than rethrown, so the form still loads with a partial tree.
            If ParentForm Is Nothing Then
                HandleException(ex, Me.Text)
            Else
                CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
            End If
        Finally
            ltnOthers = Nothing
            ltnWIC = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Get the Grocery List Detail Info
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub GetGroceryListDetail()
        Dim lstrResult As String
        Dim lobjTranslator As Translator

        Try
            lobjTranslator = New Translator
            ' Clearing first keeps details from an earlier fetch from mixing with the new ones.
            GroceryListDetails.Clear()

            lstrResult = ServiceInstance.DirectDistributionServices().GetGroceryListDetail(SerialNo)
            ' The service's XML reply is translated into the member collection that
            ' AddDetailsToTreeView later walks through the GroceryListDetails property.
            lobjTranslator.fromXML(lstrResult, CType(mGroceryListDetails, Object))
            lobjTranslator = Nothing

            If GroceryListDetails.Count > 0 Then
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' The Load Event for the form
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub frmViewDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            InitializeInterface()
            ' Sets the help file and the topic opened when help is asked for on this form.
            hpDirectDistribution.HelpNamespace = DirectDistributionHelpConstants.HelpFile
            hpDirectDistribution.SetHelpKeyword(Me, "DirectD\View_Details_SCREEN.htm")
        Catch ex As Exception
            ' Failures while fetching details are rethrown up to here and reported under the
            ' window title.
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' The Closing Event for the form
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub frmViewDetails_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'The windows form is closing, so release the memory of the form level variables 
        mGroceryListDetail = Nothing
        ' Form-level references are dropped when the window closes, while the redemption
        ' references stay as they are.
        mGroceryListDetails = Nothing
        mDistributeFood = Nothing
    End Sub
End Class
