Partial Class EnrollPntDataSet

End Class
