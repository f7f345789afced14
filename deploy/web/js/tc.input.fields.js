// Script that SolneZa.SDK.Web.UI.NumericTextBox links (224 UI/NumericTextBox.vb). The source holds
// none of it: this is its plainest form, empty (the box stays a plain text box).
