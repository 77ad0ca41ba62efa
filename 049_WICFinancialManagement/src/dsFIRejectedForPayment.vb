Partial Class dsFIRejectedForPayment


End Class
