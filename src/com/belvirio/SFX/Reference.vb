Imports System

Namespace com.belvirio.SFX

    ''' <summary>
    ''' Client of the licence service: NewUser sends the product's identity and receives its usage
    ''' days and the server's message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SFX1001Soap", [Namespace]:="http://www.belvirio.com/belvirio/jigarosoftware/")>  _
    Partial Public Class SFX1001
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>Takes the endpoint from application settings.</summary>
        Public Sub New()
            MyBase.New
            ' The endpoint can be changed in the settings without rebuilding, and callers may
            ' still set Url after construction.
            Me.Url = My.MySettings.Default.SystemFibonacciFX_com_belvirio_SFX_SFX1001
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.belvirio.com/belvirio/jigarosoftware/NewUser", RequestNamespace:="http://www.belvirio.com/belvirio/jigarosoftware/", ResponseNamespace:="http://www.belvirio.com/belvirio/jigarosoftware/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewUser(ByVal User As SFX1001Users) As SFX1001Users
            ' Invoke serialises User as the single wrapped parameter of a SOAP request named by
            ' the method's attribute. It blocks until the reply arrives, and network errors and
            ' SOAP faults come back as exceptions. The reply's first element is the returned user
            ' record.
            Dim results() As Object = Me.Invoke("NewUser", New Object() {User})
            Return CType(results(0),SFX1001Users)
        End Function
    End Class

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.belvirio.com/belvirio/jigarosoftware/")>  _
    Partial Public Class SFX1001Users

        ''' <summary>
        ''' XmlSerializer writes and reads these properties as elements in the service's namespace,
        ''' so their names must match the service's contract. A DaysLeft missing from a reply stays
        ''' 0.
        ''' </summary>
        Public Property CLK() As String

        Public Property PID() As String

        Public Property Version() As String

        Public Property HDSN() As String

        Public Property DaysLeft() As Integer

        Public Property Msg() As String
    End Class

End Namespace
