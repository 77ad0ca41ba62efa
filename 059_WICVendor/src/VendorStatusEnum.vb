Option Strict On
Option Explicit On

''' <summary>
''' Status codes are kept as strings so Select Case can compare them with the String status
''' arguments below.
''' </summary>
Public Class VendorStatusEnum
    'Vendor status
    Public Shared Applicant As String = "1"
    Public Shared WaitingList As String = "2"
    Public Shared Enrolled As String = "3"
    Public Shared Terminated As String = "4"
    Public Shared Disqualified As String = "5"
    Public Shared Denied As String = "6"
    Public Shared Probation As String = "7"
    Public Shared InProgressApplicant As String = "9"

    ''' <summary>
    ''' Selects which set of type ids the three-argument IsValidForEvents treats as termination
    ''' types.
    ''' </summary>
    Public Enum VendorEventOrActivity
        VendorEvent
        Activity
        [Event] = VendorEvent
    End Enum


#Region " IsValidForEvents "
    ''' <summary>
    ''' Determine if this type of event can be initiated for this vendor.
    ''' </summary>
    Public Shared Function IsValidForEvents(ByVal Status As String) As Boolean
        ' An empty status returns False, and so does Nothing, because VB string comparison treats
        ' it as "". Denied is refused here but allowed by the three-argument overload. Any code
        ' not listed, including ones not defined above, returns True.
        Select Case Status

            ' Return false under certain business rules.
            Case ""
                Return False
            Case VendorStatusEnum.Terminated
                Return False
            Case VendorStatusEnum.Disqualified
                Return False
            Case VendorStatusEnum.InProgressApplicant
                Return False
            Case VendorStatusEnum.Denied
                Return False


            Case Else
                Return True

        End Select

    End Function

    ''' <summary>
    ''' Determine if a NEW event type can be initiated for this vendor. If TypeIDFromSelectedNode  = 8 then this is 
    ''' a termination event, which is only valid for a terminated or disqualified vendor.
    ''' For Vendor events and activities, both cases are checked.
    ''' VendorStatus: current vendor status.
    ''' VendorStatusEnum.VendorEventOrActivity: Specifies whether the selected node is an event or activity.
    ''' TypeIDFromSelectedNode: event type id or activity type id for the selected node. For activity types 8 and 25 only check 
    ''' that the status is terminated or disqualified.
    ''' </summary>
    ''' <param name="VendorStatus">Vendor Status</param>
    ''' <param name="eEventOrActivity">Specifies whether the selected node is an event or activity</param>
    ''' <param name="TypeIDFromSelectedNode">Selected Node Type ID</param>
    Public Shared Function IsValidForEvents(ByVal VendorStatus As String, ByVal TypeIDFromSelectedNode As Int32, ByVal eEventOrActivity As VendorEventOrActivity) As Boolean
        ' For activities, types 8 and 25 are allowed only for Terminated or Disqualified. Every
        ' other type refuses those two statuses, InProgressApplicant and empty. Example: activity
        ' type 25 with status "3" returns False, while type 3 with status "6" returns True.
        If (eEventOrActivity = VendorEventOrActivity.Activity) Then
            Select Case TypeIDFromSelectedNode
                Case 8, 25      'id = 8,25
                    Select Case VendorStatus
                        Case VendorStatusEnum.Terminated, VendorStatusEnum.Disqualified    '4,5
                            'if vendor status is terminated or disqualified then check is valid for termination event type else check event termination is valid
                            Return True
                        Case Else
                            Return False
                    End Select
                Case Else
                    Select Case VendorStatus

                        ' Return false under certain business rules.
                        Case VendorStatusEnum.Terminated
                            Return False
                        Case VendorStatusEnum.Disqualified
                            Return False
                        Case VendorStatusEnum.InProgressApplicant
                            Return False
                        Case ""
                            Return False

                        Case Else
                            Return True
                    End Select
            End Select
        Else
            ' For events only type 8 is special; an event of type 25 follows the general rules.
            Select Case TypeIDFromSelectedNode
                Case 8        'id = 8
                    Select Case VendorStatus
                        Case VendorStatusEnum.Terminated, VendorStatusEnum.Disqualified    '4,5
                            'if vendor status is terminated or disqualified then check is valid for termination event type else check event termination is valid
                            Return True
                        Case Else
                            Return False
                    End Select
                Case Else
                    Select Case VendorStatus

                        ' Return false under certain business rules.
                        Case VendorStatusEnum.Terminated
                            Return False
                        Case VendorStatusEnum.Disqualified
                            Return False
                        Case VendorStatusEnum.InProgressApplicant
                            Return False
                        Case ""
                            Return False

                        Case Else
                            Return True
                    End Select
            End Select
        End If

    End Function

#End Region

End Class
