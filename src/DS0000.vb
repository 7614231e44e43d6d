Partial Class DS0000 
End Class
