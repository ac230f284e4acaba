#pragma warning disable 1591

namespace ReadWrite.MXCommon_WebReference {
    using System;
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Web.Services.WebServiceBindingAttribute(Name="MXCommon", Namespace="http://tempuri.org/MXCommon.xsd")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class MXCommon : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MXCommon.xsd", ResponseNamespace="http://tempuri.org/MXCommon.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int GetModuleType([System.Xml.Serialization.SoapElementAttribute(DataType="base64Binary")] out byte[] pbModuleType) {
            object[] results = this.Invoke("GetModuleType", new object[0]);
            pbModuleType = ((byte[])(results[1]));
            return ((int)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MXCommon.xsd", ResponseNamespace="http://tempuri.org/MXCommon.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int Strerror(int syserrno, [System.Xml.Serialization.SoapElementAttribute(DataType="base64Binary")] out byte[] pbErrorString) {
            object[] results = this.Invoke("Strerror", new object[] {
                        syserrno});
            pbErrorString = ((byte[])(results[1]));
            return ((int)(results[0]));
        }
    }
}

#pragma warning restore 1591
