' Maps one row of the Packages table, keyed by PackageId, with a name, an on/off flag and a mail
' template id. The parameterless constructor makes a template with PackageId -1, which
' ValidateKeys rejects, so the id constructor sets a real id before it validates and loads the
' row, and it throws when no row is found. GetPackages lists rows through a template, and
' GetSelectedPackage turns the query string into a loaded package stored in PageLoadVariables.
Imports System.Web.UI.WebControls

Namespace Objects

    Public Class Package

        Inherits ObjectBase

        Public Sub New()
            Me.TableName = "Packages"
            Me.KeyColumns = "PackageId".Split()

            Me.SetValue("PackageId", -1)

            Me.DefaultSortColumn = "Name"
            Me.UseApplicationDataField = True
            RowStatus = RowStatus.New
        End Sub

        Public Sub New(ByVal packageId As Integer)
            Me.New()

            Me.SetValue("PackageId", packageId)

            ValidateKeys()

            If Not Me.Find Then
                Throw New Exception(Resources.Objects.Package.Message_NotFoundFormat(Me.PackageId))
            End If
        End Sub

        Public Property PackageId() As Integer
            Get
                ' A missing value reads as -1, the same value a new package starts with.
                Return Me.GetIntegerValue("PackageId", -1)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("PackageId", value)
            End Set
        End Property
        Public Property Name() As String
            Get
                Return Me.GetStringValue("Name")
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("Package Name cannot be empty or null.")
                Else
                    Me.SetValue("Name", value)
                End If
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                ' Stored as 1 or 0; any other stored integer reads as False.
                Return GetIntegerValue("Enabled") = 1
            End Get
            Set(value As Boolean)
                SetValue("Enabled", IIf(value, 1, 0))
            End Set
        End Property
        Public Property MailTemplateId As Integer
            Get
                ' Falls back to 3 both when the value is missing and when it is zero or negative,
                ' so a stored 0 returns 3 while a stored 7 returns 7.
                Dim value = GetIntegerValue("MailTemplateId", 3)
                If value <= 0 Then
                    value = 3
                End If
                Return value
            End Get
            Set(value As Integer)
                SetValue("MailTemplateId", value)
            End Set
        End Property

        Protected Overrides Sub ValidateKeys()
            If Me.PackageId < 1 Then
                Throw New ArgumentOutOfRangeException("PackageId", Resources.Objects.Package.Message_IdNotValid)
            End If
        End Sub

#Region " Shared Methods "

        Public Shared Function GetPackages() As ObjectList
            Dim packagesTemplate As New Package
            Dim where As New SolneZa.Interfaces.Database.WhereList
            Return packagesTemplate.GetObjectList(where)
        End Function

        ''' <summary>
        ''' Kept in PageLoadVariables under "CurrentPackage" and taken from the "packageID" query
        ''' parameter. IsNumeric and CInt apply here as in GetSelectedPrivateNetwork. A missing,
        ''' non-numeric, out-of-range or unknown value returns Nothing and stores nothing.
        ''' </summary>
        Public Shared Function GetSelectedPackage() As Package
            Dim values As System.Collections.Hashtable = Utility.PageLoadVariables

            If values.Item("CurrentPackage") Is Nothing Then
                Dim packageIdString As String = System.Web.HttpContext.Current.Request.QueryString.Item("packageID")

                If packageIdString IsNot Nothing AndAlso IsNumeric(packageIdString) Then
                    Dim selectedPackage As New Package
                    Try
                        ' IsNumeric accepts values CInt cannot hold, such as "99999999999", which
                        ' overflows here; "2.5" passes as well, and CInt rounds it to 2.
                        selectedPackage.PackageId = CInt(packageIdString)
                    Catch ex As OverflowException
                        Return Nothing
                    End Try

                    ' Setting PackageId directly skips ValidateKeys, so ids below 1 are rejected
                    ' here, and OrElse keeps Find from running for them.
                    If selectedPackage.PackageId < 1 OrElse Not selectedPackage.Find Then
                        Return Nothing
                    End If

                    ' Stored only after Find succeeds, so a later call that finds this entry skips
                    ' the query string entirely.
                    values.Item("CurrentPackage") = selectedPackage

                    Return CType(values.Item("CurrentPackage"), Package)
                Else
                    Return Nothing
                End If
            Else
                Return CType(values.Item("CurrentPackage"), Package)
            End If
        End Function

#End Region

    End Class

End Namespace
