''' <summary>
''' Returns fixed constants for a matter's opened date and unpaid bill.
''' </summary>
Public Class Matter

 Public Function DateOpened() As DateTime
  Return #1/2/2003#
 End Function

 Public Function UnpaidBill() As Double
  Return 123456.78
 End Function

End Class
