Partial Class DS_Single_Family_View


End Class
