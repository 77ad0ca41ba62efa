Option Strict On
Option Explicit On

Partial Class dsEBTHouseholdAccount
End Class
