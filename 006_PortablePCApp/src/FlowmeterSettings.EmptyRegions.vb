Partial Public Class FlowmeterSettings

#Region "Screen ComboIniTems"



#End Region
#Region "Module Settings"

#End Region
End Class
