Partial Class ChamgoAdd

End Class
