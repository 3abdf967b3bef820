Partial Class ds_igmCheckList
Partial Class dtCargoDetailsDataTable

End Class

End Class
