Option Compare Text

Partial Class PanelManagerForm

End Class
