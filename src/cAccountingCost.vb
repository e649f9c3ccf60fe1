<Serializable()> Public Class cAccountingCost
End Class

<Serializable()> Public Class colAccountingCosts
End Class
