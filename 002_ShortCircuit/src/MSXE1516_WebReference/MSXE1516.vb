' Client proxy that sends five strings to a remote SOAP operation named GetShortCircuitCurrents
' and returns its string "Results" element. The call can be made synchronously, or as a Begin/End
' pair where the IAsyncResult from Begin must be passed to End to get the result. The endpoint URL
' is read from application settings when the proxy is constructed.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MSXE1516_WebReference
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="MSXE1516Soap", [Namespace]:="http://www.autocad.com/")>  _
    Partial Public Class MSXE1516
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint comes from the ShortCircuit settings entry, so changing that setting
            ' redirects every new proxy; callers can still overwrite Url after construction.
            Me.Url = Global.ShortCircuit.My.MySettings.Default.ShortCircuit_MSXE1516_WebReference_MSXE1516
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationSoapHeader")>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.autocad.com/GetShortCircuitCurrents", RequestNamespace:="http://www.autocad.com/", ResponseNamespace:="http://www.autocad.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetShortCircuitCurrents(ByVal projectURL As String, ByVal loadFlowDataXMLString As String, ByVal linesImpedancesXMLString As String, ByVal usrID As String, ByVal output As String) As <System.Xml.Serialization.XmlElementAttribute("Results")> String
            ' The base Invoke serializes the array in order against this method's parameters, so
            ' the element order must match the signature; the operation's return value comes back
            ' at index 0.
            Dim results() As Object = Me.Invoke("GetShortCircuitCurrents", New Object() {projectURL, loadFlowDataXMLString, linesImpedancesXMLString, usrID, output})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetShortCircuitCurrents(ByVal projectURL As String, ByVal loadFlowDataXMLString As String, ByVal linesImpedancesXMLString As String, ByVal usrID As String, ByVal output As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order matches the synchronous call; asyncState is handed back unchanged
            ' through the IAsyncResult, and callback runs when the reply arrives.
            Return Me.BeginInvoke("GetShortCircuitCurrents", New Object() {projectURL, loadFlowDataXMLString, linesImpedancesXMLString, usrID, output}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetShortCircuitCurrents(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call completes and rethrows any SOAP fault or transport
            ' error from the call here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
End Namespace
