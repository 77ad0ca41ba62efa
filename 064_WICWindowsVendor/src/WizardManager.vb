' Keeps an ordered list of wizard page controls and a current position. It hands out pages as the
' caller steps forward and back, and it raises events when the position changes or reaches either
' end. Callers add pages with Add, fetch the first page with GetCurrent, and then move with
' GetNext and getPrevious. None of these check bounds, so stepping past either end makes the list
' throw ArgumentOutOfRangeException after the index has already moved. Reset keeps only the first
' page, and SetWizardMode pushes one mode to every page.
Imports WIC.Windows.Common

Public Class WizardManager
#Region " Member Variables"
    Private mWizardIndex As Integer
    Private mWizardControls As ArrayList
#End Region

#Region " Public Events "
    Public Event FirstItemReached()
    Public Event LastItemReached()
    Public Event WizardItemChanged()
#End Region
#Region " Public Constructors "
    Public Sub New()
        mWizardIndex = 0
        mWizardControls = New ArrayList()
    End Sub
#End Region

#Region " Public Properties "
    Public ReadOnly Property CurrentIndex() As Integer
        Get
            CurrentIndex = mWizardIndex
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Count = mWizardControls.Count
        End Get
    End Property
#End Region

#Region " Public Functions "
    Public Sub Add(ByVal wizardItem As UserControl)
        Try
            mWizardControls.Add(wizardItem)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function GetControlByIndex(ByVal index As Integer) As UserControl
        Try
            GetControlByIndex = CType(mWizardControls(index), _
                UserControl)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetCurrent() As UserControl
        Try
            ' With exactly one page, this forces the index back to 0 and raises WizardItemChanged
            ' and then FirstItemReached. With two or more pages, it returns the page at the
            ' current index without raising any events.
            If mWizardControls.Count = 0 Then
                ' At minimum we should have one control
                Throw New ArgumentOutOfRangeException()
            ElseIf mWizardControls.Count = 1 Then
                ' If we are returning our first control, 
                ' then raise some events
                mWizardIndex = 0
                RaiseEvent WizardItemChanged()
                RaiseEvent FirstItemReached()
            End If

            GetCurrent = CType(mWizardControls(mWizardIndex), _
                UserControl)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetNext() As UserControl
        Try
            mWizardIndex += 1

            RaiseEvent WizardItemChanged()

            ' With 3 pages, stepping from index 1 to 2 raises WizardItemChanged and then
            ' LastItemReached, because 2 = 3 - 1.
            If mWizardIndex = mWizardControls.Count - 1 Then
                RaiseEvent LastItemReached()
            End If
            GetNext = CType(mWizardControls(mWizardIndex), _
                UserControl)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function getPrevious() As UserControl
        Try
            mWizardIndex -= 1

            ' Stepping back to index 0 raises only FirstItemReached and not WizardItemChanged. Any
            ' other step back raises only WizardItemChanged.
            If mWizardIndex = 0 Then
                RaiseEvent FirstItemReached()
            Else
                RaiseEvent WizardItemChanged()
            End If

            getPrevious = CType(mWizardControls(mWizardIndex), _
                UserControl)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Sub Reset()
        Try
            ' RemoveRange(1, Count - 1) drops every page after the first, so the first page is
            ' reused after a reset. On an empty list the count is -1, and RemoveRange throws.
            mWizardControls.RemoveRange(1, mWizardControls.Count - 1)
            mWizardIndex = 0
            RaiseEvent WizardItemChanged()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub SetWizardMode(ByVal Mode As FormModeTypeEnum)
        Dim ctl As AppWizUserControlBase
        Try
            ' The loop variable is typed AppWizUserControlBase, so every added page must be one. A
            ' plain UserControl fails the cast here.
            For Each ctl In mWizardControls
                ctl.WizardMode = Mode
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region " Public Events "
    Private Sub WizardManager_FirstItemReached() Handles Me.FirstItemReached
    End Sub
#End Region
End Class
