Namespace DAL
Partial Class AppSettingsAccess
End Class
End Namespace
