' Extends the Telerik grid with export preparation, filter clearing and a mobile overflow tweak.
' Rebind records in _rebind that a rebind was requested, and PrepareForExport sets _export;
' callers read both through IsRebind and IsExport. PrepareForExport turns off paging and
' filtering, rebinds through the overridden Rebind, then hides columns with blank headers and
' replaces each cell's first child control with plain text from GetControlDisplayText. Once set,
' neither flag is cleared anywhere in this class.
Imports Telerik.Web.UI
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace UI
    
    Public Class RadGrid
        Inherits Telerik.Web.UI.RadGrid
        
        Private _rebind As Boolean = False
        Private _export As Boolean = False

        Public ReadOnly Property IsRebind() As Boolean
            Get
                Return Me._rebind
            End Get
        End Property
        
        Public ReadOnly Property IsExport() As Boolean
            Get
                Return Me._export
            End Get
        End Property

        ''' <summary>
        ''' Types are compared exactly, so a subclass of Label or HyperLink falls through to the
        ''' last branch and yields its type name instead of its text.
        ''' </summary>
        Public Function GetControlDisplayText(ByVal c As Control) As String
            If c.GetType() Is GetType(Label) Then
                Dim lbl As Label = c
                Return lbl.Text
            ElseIf c.GetType() Is GetType(HyperLink) Then
                Dim link As HyperLink = c
                Return link.Text
            ElseIf c.GetType() Is GetType(UserControlColumn) Then
                Dim column As UserControlColumn = c
                If column.Text IsNot Nothing Then
                    Return column.Text
                Else
                    Return String.Empty
                End If
            ElseIf c.GetType() Is GetType(HtmlControls.HtmlInputCheckBox) Then
                Dim inputCheckBox As HtmlControls.HtmlInputCheckBox = c
                If inputCheckBox.Checked Then
                    Return SolneZa.SDK.Resources.GlobalMessages.Message_Yes
                Else
                    Return SolneZa.SDK.Resources.GlobalMessages.Message_No
                End If
            Else
                Return c.GetType().ToString()
            End If
        End Function


        ''' <summary>
        ''' Paging and filtering are switched off before the rebind so that Items afterwards
        ''' reflects unpaged rows without the filter UI.
        ''' </summary>
        Public Sub PrepareForExport(ByVal ExportType As String)
            _export = True
            
            ExportSettings.ExportOnlyData = True
            ExportSettings.IgnorePaging = False
            ExportSettings.FileName = "export"
            Me.AllowFilteringByColumn = False
            ClientSettings.Scrolling.UseStaticHeaders = False
            Me.AllowPaging = False
            Rebind()

            For i As Integer = 0 To Columns.Count - 1
                ' Strips the label span markup from headers so the exported header holds only the
                ' text.
                Columns(i).HeaderText = Columns(i).HeaderText.Replace("<span class=""TCALabel"">", String.Empty).Replace("</span>", String.Empty)
                If Columns(i).HeaderText.Equals(String.Empty) Or Columns(i).HeaderText.Equals("&nbsp;") Then
                    Columns(i).Visible = False
                End If
            Next
            
            
            ' Only the first child control of each cell is converted; any other children are
            ' dropped by the Clear.
            For Each item As Telerik.Web.UI.GridItem In Items
                For Each cell As GridTableCell In item.Cells
                    If cell.Controls.Count > 0 Then
                        cell.Text = GetControlDisplayText(cell.Controls(0))
                        cell.Controls.Clear()
                    End If
                Next
            Next
        End Sub
        
        ''' <summary>
        ''' Clears each column's filter and the table expression without rebinding; the caller must
        ''' rebind to see unfiltered data.
        ''' </summary>
        Public Sub ResetFilter()
            
            For Each col As GridColumn In Me.MasterTableView.Columns
                col.CurrentFilterFunction = GridKnownFunction.NoFilter
                col.CurrentFilterValue = String.Empty
            Next
            
            Me.MasterTableView.FilterExpression = String.Empty
        End Sub
        
        ''' <summary>
        ''' In design mode neither the flag nor the base rebind is touched.
        ''' </summary>
        Public Overrides Sub Rebind()
            If Not Me.DesignMode Then
                _rebind = True
                MyBase.Rebind()
            End If
        End Sub
        

        ''' <summary>
        ''' On mobile the server renders overflow:auto, and the registered script sets it back to
        ''' visible once the document is ready; the key uses ClientID, so each grid registers its
        ''' own script.
        ''' </summary>
        Private Sub grid_Prerender(ByVal sender As Object, ByVal e As EventArgs) Handles Me.PreRender
            If Theme.IsMobile() Then
                Style.Add("overflow", "auto")
                Utility.RegisterClientScriptBlock(String.Format("fixedResetOverflow_{0}", Me.ClientID), String.Format("$(document).ready(function () {{ $('#{0}').css('overflow','visible'); }});", Me.ClientID), True)
            End If
        End Sub
    End Class
    
End Namespace
