Partial Class sparesform8dataset
End Class
