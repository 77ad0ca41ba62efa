Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' What an EBT household account call is about. The account members pick the household
        ''' account row: EBTHouseholdAccount looks up the primary cardholder's row for
        ''' PrimaryAccountSetupCommand and the alternate (authorized representative's) row for any
        ''' other value, so each name the callers use for the primary cardholder is given that
        ''' member's value. The message members pick the action code that
        ''' QUALATIAAccountSetupTransaction.SetMsgData sends: CloseHousehold "01",
        ''' HouseholdActiveCertificationCloseCard "05", UpdateHousehold "06",
        ''' UpdateHouseholdWithNewCard "10" and UpdateHouseholdWithNewParticipant "11"; the status
        ''' and inquiry commands send none.
        ''' </summary>
        Public Enum EBTHouseholdAccountActionCode
            PrimaryAccountSetupCommand = 0
            AlternateAccountSetupCommand = 1
            AccountStatusCommand = 2
            AccountStatusInquiryCommand = 3
            ChangeWicStateCommand = 4
            CloseHousehold = 5
            HouseholdActiveCertificationCloseCard = 6
            UpdateHousehold = 7
            UpdateHouseholdWithNewCard = 8
            UpdateHouseholdWithNewParticipant = 9

            ' The primary cardholder's account under the other names its callers use.
            None = PrimaryAccountSetupCommand
            Primary = PrimaryAccountSetupCommand
            PrimaryAccountAction = PrimaryAccountSetupCommand
            PrimaryCardholder = PrimaryAccountSetupCommand
            OpenPrimaryAccount = PrimaryAccountSetupCommand
            ActionCodeN = PrimaryAccountSetupCommand
            Add = PrimaryAccountSetupCommand
            Issue = PrimaryAccountSetupCommand
            ProduceCard = PrimaryAccountSetupCommand
            LetterGeneration = PrimaryAccountSetupCommand
            Clinic_Change = PrimaryAccountSetupCommand
            SettingsUpdate = PrimaryAccountSetupCommand
            Item001 = PrimaryAccountSetupCommand

            ' The alternate cardholder's account under the other names its callers use.
            Alternate = AlternateAccountSetupCommand
            AlternateAccountAction = AlternateAccountSetupCommand
            AlternateCardholder = AlternateAccountSetupCommand
            OpenAlternateAccount = AlternateAccountSetupCommand
            ActionCodeA = AlternateAccountSetupCommand
            Change = AlternateAccountSetupCommand
            ChangeAlternate = AlternateAccountSetupCommand
            AuthorizedSignatory = AlternateAccountSetupCommand

            ' The household status change sent after an account inquiry.
            Modify = UpdateHousehold
        End Enum

    End Class

End Namespace
