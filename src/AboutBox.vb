''' <summary>
''' Shows the product, its version and copyright; Main fills LabelRegStatus with the registration or
''' trial state.
''' </summary>
Public NotInheritable Class AboutBox

  Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Text = "About " & My.Application.Info.ProductName
    Me.LabelProductName.Text = My.Application.Info.ProductName
    Me.LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
    Me.LabelCopyright.Text = My.Application.Info.Copyright
  End Sub

End Class
