Partial Class uiMstEmployeepremi
    Inherits CALBETIA.uiBase

End Class
