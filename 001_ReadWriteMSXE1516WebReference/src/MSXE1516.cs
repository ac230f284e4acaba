#pragma warning disable 1591

namespace ReadWrite.MSXE1516_WebReference {
    using System;
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Web.Services.WebServiceBindingAttribute(Name="MSXE1516", Namespace="http://tempuri.org/MSXE1516.xsd")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class MSXE1516 : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private System.Threading.SendOrPostCallback DigitalIOGetNumberOperationCompleted;
        
        private System.Threading.SendOrPostCallback DigitalIOInitPortConfigurationOperationCompleted;
        
        private System.Threading.SendOrPostCallback DigitalIOReadChannelValueOperationCompleted;
        
        private System.Threading.SendOrPostCallback DigitalIOReadAllChannelsValueOperationCompleted;
        
        private System.Threading.SendOrPostCallback DigitalIOWriteChannelValueOperationCompleted;
        
        private System.Threading.SendOrPostCallback DigitalIOWriteAllChannelsValueOperationCompleted;
        
        private System.Threading.SendOrPostCallback DigitalIOReleasePortConfigurationOperationCompleted;
        
        private System.Threading.SendOrPostCallback DigitalIOTestShortCircuitOperationCompleted;
        
        private System.Threading.SendOrPostCallback DigitalIORearmShortCircuitOperationCompleted;
        
        private System.Threading.SendOrPostCallback DigitalIOInitAndEnableEventOperationCompleted;
        
        private System.Threading.SendOrPostCallback DigitalIODisableAndReleaseEventOperationCompleted;
        
        private System.Threading.SendOrPostCallback DigitalIOSetInputFilterTimeOperationCompleted;
        
        private System.Threading.SendOrPostCallback IOWatchdogInitAndStartOperationCompleted;
        
        private System.Threading.SendOrPostCallback IOWatchdogStopAndReleaseOperationCompleted;
        
        private System.Threading.SendOrPostCallback IOWatchdogGetStatusAndValueOperationCompleted;
        
        private bool useDefaultCredentialsSetExplicitly;
        
        public MSXE1516() {
            this.Url = global::ReadWrite.Properties.Settings.Default.ReadWrite_MSXE1516_WebReference_MSXE1516;
            if ((this.IsLocalFileSystemWebService(this.Url) == true)) {
                this.UseDefaultCredentials = true;
                this.useDefaultCredentialsSetExplicitly = false;
            }
            else {
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        public new string Url {
            get {
                return base.Url;
            }
            set {
                if ((((this.IsLocalFileSystemWebService(base.Url) == true) 
                            && (this.useDefaultCredentialsSetExplicitly == false)) 
                            && (this.IsLocalFileSystemWebService(value) == false))) {
                    base.UseDefaultCredentials = false;
                }
                base.Url = value;
            }
        }
        
        public new bool UseDefaultCredentials {
            get {
                return base.UseDefaultCredentials;
            }
            set {
                base.UseDefaultCredentials = value;
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        public event DigitalIOGetNumberCompletedEventHandler DigitalIOGetNumberCompleted;
        
        public event DigitalIOInitPortConfigurationCompletedEventHandler DigitalIOInitPortConfigurationCompleted;
        
        public event DigitalIOReadChannelValueCompletedEventHandler DigitalIOReadChannelValueCompleted;
        
        public event DigitalIOReadAllChannelsValueCompletedEventHandler DigitalIOReadAllChannelsValueCompleted;
        
        public event DigitalIOWriteChannelValueCompletedEventHandler DigitalIOWriteChannelValueCompleted;
        
        public event DigitalIOWriteAllChannelsValueCompletedEventHandler DigitalIOWriteAllChannelsValueCompleted;
        
        public event DigitalIOReleasePortConfigurationCompletedEventHandler DigitalIOReleasePortConfigurationCompleted;
        
        public event DigitalIOTestShortCircuitCompletedEventHandler DigitalIOTestShortCircuitCompleted;
        
        public event DigitalIORearmShortCircuitCompletedEventHandler DigitalIORearmShortCircuitCompleted;
        
        public event DigitalIOInitAndEnableEventCompletedEventHandler DigitalIOInitAndEnableEventCompleted;
        
        public event DigitalIODisableAndReleaseEventCompletedEventHandler DigitalIODisableAndReleaseEventCompleted;
        
        public event DigitalIOSetInputFilterTimeCompletedEventHandler DigitalIOSetInputFilterTimeCompleted;
        
        public event IOWatchdogInitAndStartCompletedEventHandler IOWatchdogInitAndStartCompleted;
        
        public event IOWatchdogStopAndReleaseCompletedEventHandler IOWatchdogStopAndReleaseCompleted;
        
        public event IOWatchdogGetStatusAndValueCompletedEventHandler IOWatchdogGetStatusAndValueCompleted;
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("sResponse")]
        public DefaultResponse DigitalIOGetNumber(out System.UInt64 ulNumberOfDigitalIO) {
            object[] results = this.Invoke("DigitalIOGetNumber", new object[0]);
            ulNumberOfDigitalIO = ((System.UInt64)(results[1]));
            return ((DefaultResponse)(results[0]));
        }
        
        public System.IAsyncResult BeginDigitalIOGetNumber(System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DigitalIOGetNumber", new object[0], callback, asyncState);
        }
        
        public DefaultResponse EndDigitalIOGetNumber(System.IAsyncResult asyncResult, out System.UInt64 ulNumberOfDigitalIO) {
            object[] results = this.EndInvoke(asyncResult);
            ulNumberOfDigitalIO = ((System.UInt64)(results[1]));
            return ((DefaultResponse)(results[0]));
        }
        
        public void DigitalIOGetNumberAsync() {
            this.DigitalIOGetNumberAsync(null);
        }
        
        public void DigitalIOGetNumberAsync(object userState) {
            if ((this.DigitalIOGetNumberOperationCompleted == null)) {
                this.DigitalIOGetNumberOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDigitalIOGetNumberOperationCompleted);
            }
            this.InvokeAsync("DigitalIOGetNumber", new object[0], this.DigitalIOGetNumberOperationCompleted, userState);
        }
        
        private void OnDigitalIOGetNumberOperationCompleted(object arg) {
            if ((this.DigitalIOGetNumberCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DigitalIOGetNumberCompleted(this, new DigitalIOGetNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int DigitalIOInitPortConfiguration(System.UInt64 ulPort, System.UInt64 ulPortConfiguration, out int syserrno) {
            object[] results = this.Invoke("DigitalIOInitPortConfiguration", new object[] {
                        ulPort,
                        ulPortConfiguration});
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public System.IAsyncResult BeginDigitalIOInitPortConfiguration(System.UInt64 ulPort, System.UInt64 ulPortConfiguration, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DigitalIOInitPortConfiguration", new object[] {
                        ulPort,
                        ulPortConfiguration}, callback, asyncState);
        }
        
        public int EndDigitalIOInitPortConfiguration(System.IAsyncResult asyncResult, out int syserrno) {
            object[] results = this.EndInvoke(asyncResult);
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public void DigitalIOInitPortConfigurationAsync(System.UInt64 ulPort, System.UInt64 ulPortConfiguration) {
            this.DigitalIOInitPortConfigurationAsync(ulPort, ulPortConfiguration, null);
        }
        
        public void DigitalIOInitPortConfigurationAsync(System.UInt64 ulPort, System.UInt64 ulPortConfiguration, object userState) {
            if ((this.DigitalIOInitPortConfigurationOperationCompleted == null)) {
                this.DigitalIOInitPortConfigurationOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDigitalIOInitPortConfigurationOperationCompleted);
            }
            this.InvokeAsync("DigitalIOInitPortConfiguration", new object[] {
                        ulPort,
                        ulPortConfiguration}, this.DigitalIOInitPortConfigurationOperationCompleted, userState);
        }
        
        private void OnDigitalIOInitPortConfigurationOperationCompleted(object arg) {
            if ((this.DigitalIOInitPortConfigurationCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DigitalIOInitPortConfigurationCompleted(this, new DigitalIOInitPortConfigurationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("sResponse")]
        public DefaultResponse DigitalIOReadChannelValue(System.UInt64 ulChannel, out System.UInt64 ulValue) {
            object[] results = this.Invoke("DigitalIOReadChannelValue", new object[] {
                        ulChannel});
            ulValue = ((System.UInt64)(results[1]));
            return ((DefaultResponse)(results[0]));
        }
        
        public System.IAsyncResult BeginDigitalIOReadChannelValue(System.UInt64 ulChannel, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DigitalIOReadChannelValue", new object[] {
                        ulChannel}, callback, asyncState);
        }
        
        public DefaultResponse EndDigitalIOReadChannelValue(System.IAsyncResult asyncResult, out System.UInt64 ulValue) {
            object[] results = this.EndInvoke(asyncResult);
            ulValue = ((System.UInt64)(results[1]));
            return ((DefaultResponse)(results[0]));
        }
        
        public void DigitalIOReadChannelValueAsync(System.UInt64 ulChannel) {
            this.DigitalIOReadChannelValueAsync(ulChannel, null);
        }
        
        public void DigitalIOReadChannelValueAsync(System.UInt64 ulChannel, object userState) {
            if ((this.DigitalIOReadChannelValueOperationCompleted == null)) {
                this.DigitalIOReadChannelValueOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDigitalIOReadChannelValueOperationCompleted);
            }
            this.InvokeAsync("DigitalIOReadChannelValue", new object[] {
                        ulChannel}, this.DigitalIOReadChannelValueOperationCompleted, userState);
        }
        
        private void OnDigitalIOReadChannelValueOperationCompleted(object arg) {
            if ((this.DigitalIOReadChannelValueCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DigitalIOReadChannelValueCompleted(this, new DigitalIOReadChannelValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("sResponse")]
        public DefaultResponse DigitalIOReadAllChannelsValue(out System.UInt64 ulValue) {
            object[] results = this.Invoke("DigitalIOReadAllChannelsValue", new object[0]);
            ulValue = ((System.UInt64)(results[1]));
            return ((DefaultResponse)(results[0]));
        }
        
        public System.IAsyncResult BeginDigitalIOReadAllChannelsValue(System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DigitalIOReadAllChannelsValue", new object[0], callback, asyncState);
        }
        
        public DefaultResponse EndDigitalIOReadAllChannelsValue(System.IAsyncResult asyncResult, out System.UInt64 ulValue) {
            object[] results = this.EndInvoke(asyncResult);
            ulValue = ((System.UInt64)(results[1]));
            return ((DefaultResponse)(results[0]));
        }
        
        public void DigitalIOReadAllChannelsValueAsync() {
            this.DigitalIOReadAllChannelsValueAsync(null);
        }
        
        public void DigitalIOReadAllChannelsValueAsync(object userState) {
            if ((this.DigitalIOReadAllChannelsValueOperationCompleted == null)) {
                this.DigitalIOReadAllChannelsValueOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDigitalIOReadAllChannelsValueOperationCompleted);
            }
            this.InvokeAsync("DigitalIOReadAllChannelsValue", new object[0], this.DigitalIOReadAllChannelsValueOperationCompleted, userState);
        }
        
        private void OnDigitalIOReadAllChannelsValueOperationCompleted(object arg) {
            if ((this.DigitalIOReadAllChannelsValueCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DigitalIOReadAllChannelsValueCompleted(this, new DigitalIOReadAllChannelsValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int DigitalIOWriteChannelValue(System.UInt64 ulChannel, System.UInt64 ulChannelValue, out int syserrno) {
            object[] results = this.Invoke("DigitalIOWriteChannelValue", new object[] {
                        ulChannel,
                        ulChannelValue});
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public System.IAsyncResult BeginDigitalIOWriteChannelValue(System.UInt64 ulChannel, System.UInt64 ulChannelValue, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DigitalIOWriteChannelValue", new object[] {
                        ulChannel,
                        ulChannelValue}, callback, asyncState);
        }
        
        public int EndDigitalIOWriteChannelValue(System.IAsyncResult asyncResult, out int syserrno) {
            object[] results = this.EndInvoke(asyncResult);
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public void DigitalIOWriteChannelValueAsync(System.UInt64 ulChannel, System.UInt64 ulChannelValue) {
            this.DigitalIOWriteChannelValueAsync(ulChannel, ulChannelValue, null);
        }
        
        public void DigitalIOWriteChannelValueAsync(System.UInt64 ulChannel, System.UInt64 ulChannelValue, object userState) {
            if ((this.DigitalIOWriteChannelValueOperationCompleted == null)) {
                this.DigitalIOWriteChannelValueOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDigitalIOWriteChannelValueOperationCompleted);
            }
            this.InvokeAsync("DigitalIOWriteChannelValue", new object[] {
                        ulChannel,
                        ulChannelValue}, this.DigitalIOWriteChannelValueOperationCompleted, userState);
        }
        
        private void OnDigitalIOWriteChannelValueOperationCompleted(object arg) {
            if ((this.DigitalIOWriteChannelValueCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DigitalIOWriteChannelValueCompleted(this, new DigitalIOWriteChannelValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int DigitalIOWriteAllChannelsValue(System.UInt64 ulChannelValue, out int syserrno) {
            object[] results = this.Invoke("DigitalIOWriteAllChannelsValue", new object[] {
                        ulChannelValue});
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public System.IAsyncResult BeginDigitalIOWriteAllChannelsValue(System.UInt64 ulChannelValue, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DigitalIOWriteAllChannelsValue", new object[] {
                        ulChannelValue}, callback, asyncState);
        }
        
        public int EndDigitalIOWriteAllChannelsValue(System.IAsyncResult asyncResult, out int syserrno) {
            object[] results = this.EndInvoke(asyncResult);
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public void DigitalIOWriteAllChannelsValueAsync(System.UInt64 ulChannelValue) {
            this.DigitalIOWriteAllChannelsValueAsync(ulChannelValue, null);
        }
        
        public void DigitalIOWriteAllChannelsValueAsync(System.UInt64 ulChannelValue, object userState) {
            if ((this.DigitalIOWriteAllChannelsValueOperationCompleted == null)) {
                this.DigitalIOWriteAllChannelsValueOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDigitalIOWriteAllChannelsValueOperationCompleted);
            }
            this.InvokeAsync("DigitalIOWriteAllChannelsValue", new object[] {
                        ulChannelValue}, this.DigitalIOWriteAllChannelsValueOperationCompleted, userState);
        }
        
        private void OnDigitalIOWriteAllChannelsValueOperationCompleted(object arg) {
            if ((this.DigitalIOWriteAllChannelsValueCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DigitalIOWriteAllChannelsValueCompleted(this, new DigitalIOWriteAllChannelsValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int DigitalIOReleasePortConfiguration(System.UInt64 ulPort, out int syserrno) {
            object[] results = this.Invoke("DigitalIOReleasePortConfiguration", new object[] {
                        ulPort});
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public System.IAsyncResult BeginDigitalIOReleasePortConfiguration(System.UInt64 ulPort, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DigitalIOReleasePortConfiguration", new object[] {
                        ulPort}, callback, asyncState);
        }
        
        public int EndDigitalIOReleasePortConfiguration(System.IAsyncResult asyncResult, out int syserrno) {
            object[] results = this.EndInvoke(asyncResult);
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public void DigitalIOReleasePortConfigurationAsync(System.UInt64 ulPort) {
            this.DigitalIOReleasePortConfigurationAsync(ulPort, null);
        }
        
        public void DigitalIOReleasePortConfigurationAsync(System.UInt64 ulPort, object userState) {
            if ((this.DigitalIOReleasePortConfigurationOperationCompleted == null)) {
                this.DigitalIOReleasePortConfigurationOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDigitalIOReleasePortConfigurationOperationCompleted);
            }
            this.InvokeAsync("DigitalIOReleasePortConfiguration", new object[] {
                        ulPort}, this.DigitalIOReleasePortConfigurationOperationCompleted, userState);
        }
        
        private void OnDigitalIOReleasePortConfigurationOperationCompleted(object arg) {
            if ((this.DigitalIOReleasePortConfigurationCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DigitalIOReleasePortConfigurationCompleted(this, new DigitalIOReleasePortConfigurationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("sResponse")]
        public DefaultResponse DigitalIOTestShortCircuit(System.UInt64 ulOption, out System.UInt64 ulValue) {
            object[] results = this.Invoke("DigitalIOTestShortCircuit", new object[] {
                        ulOption});
            ulValue = ((System.UInt64)(results[1]));
            return ((DefaultResponse)(results[0]));
        }
        
        public System.IAsyncResult BeginDigitalIOTestShortCircuit(System.UInt64 ulOption, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DigitalIOTestShortCircuit", new object[] {
                        ulOption}, callback, asyncState);
        }
        
        public DefaultResponse EndDigitalIOTestShortCircuit(System.IAsyncResult asyncResult, out System.UInt64 ulValue) {
            object[] results = this.EndInvoke(asyncResult);
            ulValue = ((System.UInt64)(results[1]));
            return ((DefaultResponse)(results[0]));
        }
        
        public void DigitalIOTestShortCircuitAsync(System.UInt64 ulOption) {
            this.DigitalIOTestShortCircuitAsync(ulOption, null);
        }
        
        public void DigitalIOTestShortCircuitAsync(System.UInt64 ulOption, object userState) {
            if ((this.DigitalIOTestShortCircuitOperationCompleted == null)) {
                this.DigitalIOTestShortCircuitOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDigitalIOTestShortCircuitOperationCompleted);
            }
            this.InvokeAsync("DigitalIOTestShortCircuit", new object[] {
                        ulOption}, this.DigitalIOTestShortCircuitOperationCompleted, userState);
        }
        
        private void OnDigitalIOTestShortCircuitOperationCompleted(object arg) {
            if ((this.DigitalIOTestShortCircuitCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DigitalIOTestShortCircuitCompleted(this, new DigitalIOTestShortCircuitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int DigitalIORearmShortCircuit(System.UInt64 ulOption, out int syserrno) {
            object[] results = this.Invoke("DigitalIORearmShortCircuit", new object[] {
                        ulOption});
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public System.IAsyncResult BeginDigitalIORearmShortCircuit(System.UInt64 ulOption, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DigitalIORearmShortCircuit", new object[] {
                        ulOption}, callback, asyncState);
        }
        
        public int EndDigitalIORearmShortCircuit(System.IAsyncResult asyncResult, out int syserrno) {
            object[] results = this.EndInvoke(asyncResult);
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public void DigitalIORearmShortCircuitAsync(System.UInt64 ulOption) {
            this.DigitalIORearmShortCircuitAsync(ulOption, null);
        }
        
        public void DigitalIORearmShortCircuitAsync(System.UInt64 ulOption, object userState) {
            if ((this.DigitalIORearmShortCircuitOperationCompleted == null)) {
                this.DigitalIORearmShortCircuitOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDigitalIORearmShortCircuitOperationCompleted);
            }
            this.InvokeAsync("DigitalIORearmShortCircuit", new object[] {
                        ulOption}, this.DigitalIORearmShortCircuitOperationCompleted, userState);
        }
        
        private void OnDigitalIORearmShortCircuitOperationCompleted(object arg) {
            if ((this.DigitalIORearmShortCircuitCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DigitalIORearmShortCircuitCompleted(this, new DigitalIORearmShortCircuitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int DigitalIOInitAndEnableEvent(System.UInt64 ulEventLogic, [System.Xml.Serialization.SoapElementAttribute(DataType="base64Binary")] byte[] pbMask, System.UInt64 ulDataFormat, System.UInt64 ulOption01, System.UInt64 ulOption02, System.UInt64 ulOption03, out int syserrno) {
            object[] results = this.Invoke("DigitalIOInitAndEnableEvent", new object[] {
                        ulEventLogic,
                        pbMask,
                        ulDataFormat,
                        ulOption01,
                        ulOption02,
                        ulOption03});
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public System.IAsyncResult BeginDigitalIOInitAndEnableEvent(System.UInt64 ulEventLogic, byte[] pbMask, System.UInt64 ulDataFormat, System.UInt64 ulOption01, System.UInt64 ulOption02, System.UInt64 ulOption03, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DigitalIOInitAndEnableEvent", new object[] {
                        ulEventLogic,
                        pbMask,
                        ulDataFormat,
                        ulOption01,
                        ulOption02,
                        ulOption03}, callback, asyncState);
        }
        
        public int EndDigitalIOInitAndEnableEvent(System.IAsyncResult asyncResult, out int syserrno) {
            object[] results = this.EndInvoke(asyncResult);
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public void DigitalIOInitAndEnableEventAsync(System.UInt64 ulEventLogic, byte[] pbMask, System.UInt64 ulDataFormat, System.UInt64 ulOption01, System.UInt64 ulOption02, System.UInt64 ulOption03) {
            this.DigitalIOInitAndEnableEventAsync(ulEventLogic, pbMask, ulDataFormat, ulOption01, ulOption02, ulOption03, null);
        }
        
        public void DigitalIOInitAndEnableEventAsync(System.UInt64 ulEventLogic, byte[] pbMask, System.UInt64 ulDataFormat, System.UInt64 ulOption01, System.UInt64 ulOption02, System.UInt64 ulOption03, object userState) {
            if ((this.DigitalIOInitAndEnableEventOperationCompleted == null)) {
                this.DigitalIOInitAndEnableEventOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDigitalIOInitAndEnableEventOperationCompleted);
            }
            this.InvokeAsync("DigitalIOInitAndEnableEvent", new object[] {
                        ulEventLogic,
                        pbMask,
                        ulDataFormat,
                        ulOption01,
                        ulOption02,
                        ulOption03}, this.DigitalIOInitAndEnableEventOperationCompleted, userState);
        }
        
        private void OnDigitalIOInitAndEnableEventOperationCompleted(object arg) {
            if ((this.DigitalIOInitAndEnableEventCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DigitalIOInitAndEnableEventCompleted(this, new DigitalIOInitAndEnableEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int DigitalIODisableAndReleaseEvent(System.UInt64 ulOption, out int syserrno) {
            object[] results = this.Invoke("DigitalIODisableAndReleaseEvent", new object[] {
                        ulOption});
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public System.IAsyncResult BeginDigitalIODisableAndReleaseEvent(System.UInt64 ulOption, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DigitalIODisableAndReleaseEvent", new object[] {
                        ulOption}, callback, asyncState);
        }
        
        public int EndDigitalIODisableAndReleaseEvent(System.IAsyncResult asyncResult, out int syserrno) {
            object[] results = this.EndInvoke(asyncResult);
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public void DigitalIODisableAndReleaseEventAsync(System.UInt64 ulOption) {
            this.DigitalIODisableAndReleaseEventAsync(ulOption, null);
        }
        
        public void DigitalIODisableAndReleaseEventAsync(System.UInt64 ulOption, object userState) {
            if ((this.DigitalIODisableAndReleaseEventOperationCompleted == null)) {
                this.DigitalIODisableAndReleaseEventOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDigitalIODisableAndReleaseEventOperationCompleted);
            }
            this.InvokeAsync("DigitalIODisableAndReleaseEvent", new object[] {
                        ulOption}, this.DigitalIODisableAndReleaseEventOperationCompleted, userState);
        }
        
        private void OnDigitalIODisableAndReleaseEventOperationCompleted(object arg) {
            if ((this.DigitalIODisableAndReleaseEventCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DigitalIODisableAndReleaseEventCompleted(this, new DigitalIODisableAndReleaseEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int DigitalIOSetInputFilterTime(System.UInt64 ulFilterTime, System.UInt64 ulOption01, System.UInt64 ulOption02, out int syserrno) {
            object[] results = this.Invoke("DigitalIOSetInputFilterTime", new object[] {
                        ulFilterTime,
                        ulOption01,
                        ulOption02});
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public System.IAsyncResult BeginDigitalIOSetInputFilterTime(System.UInt64 ulFilterTime, System.UInt64 ulOption01, System.UInt64 ulOption02, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("DigitalIOSetInputFilterTime", new object[] {
                        ulFilterTime,
                        ulOption01,
                        ulOption02}, callback, asyncState);
        }
        
        public int EndDigitalIOSetInputFilterTime(System.IAsyncResult asyncResult, out int syserrno) {
            object[] results = this.EndInvoke(asyncResult);
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public void DigitalIOSetInputFilterTimeAsync(System.UInt64 ulFilterTime, System.UInt64 ulOption01, System.UInt64 ulOption02) {
            this.DigitalIOSetInputFilterTimeAsync(ulFilterTime, ulOption01, ulOption02, null);
        }
        
        public void DigitalIOSetInputFilterTimeAsync(System.UInt64 ulFilterTime, System.UInt64 ulOption01, System.UInt64 ulOption02, object userState) {
            if ((this.DigitalIOSetInputFilterTimeOperationCompleted == null)) {
                this.DigitalIOSetInputFilterTimeOperationCompleted = new System.Threading.SendOrPostCallback(this.OnDigitalIOSetInputFilterTimeOperationCompleted);
            }
            this.InvokeAsync("DigitalIOSetInputFilterTime", new object[] {
                        ulFilterTime,
                        ulOption01,
                        ulOption02}, this.DigitalIOSetInputFilterTimeOperationCompleted, userState);
        }
        
        private void OnDigitalIOSetInputFilterTimeOperationCompleted(object arg) {
            if ((this.DigitalIOSetInputFilterTimeCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.DigitalIOSetInputFilterTimeCompleted(this, new DigitalIOSetInputFilterTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int IOWatchdogInitAndStart(System.UInt64 ulTimeBase, System.UInt64 ulTimeValue, System.UInt64 ulOption1, System.UInt64 ulOption2, out int syserrno) {
            object[] results = this.Invoke("IOWatchdogInitAndStart", new object[] {
                        ulTimeBase,
                        ulTimeValue,
                        ulOption1,
                        ulOption2});
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public System.IAsyncResult BeginIOWatchdogInitAndStart(System.UInt64 ulTimeBase, System.UInt64 ulTimeValue, System.UInt64 ulOption1, System.UInt64 ulOption2, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("IOWatchdogInitAndStart", new object[] {
                        ulTimeBase,
                        ulTimeValue,
                        ulOption1,
                        ulOption2}, callback, asyncState);
        }
        
        public int EndIOWatchdogInitAndStart(System.IAsyncResult asyncResult, out int syserrno) {
            object[] results = this.EndInvoke(asyncResult);
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public void IOWatchdogInitAndStartAsync(System.UInt64 ulTimeBase, System.UInt64 ulTimeValue, System.UInt64 ulOption1, System.UInt64 ulOption2) {
            this.IOWatchdogInitAndStartAsync(ulTimeBase, ulTimeValue, ulOption1, ulOption2, null);
        }
        
        public void IOWatchdogInitAndStartAsync(System.UInt64 ulTimeBase, System.UInt64 ulTimeValue, System.UInt64 ulOption1, System.UInt64 ulOption2, object userState) {
            if ((this.IOWatchdogInitAndStartOperationCompleted == null)) {
                this.IOWatchdogInitAndStartOperationCompleted = new System.Threading.SendOrPostCallback(this.OnIOWatchdogInitAndStartOperationCompleted);
            }
            this.InvokeAsync("IOWatchdogInitAndStart", new object[] {
                        ulTimeBase,
                        ulTimeValue,
                        ulOption1,
                        ulOption2}, this.IOWatchdogInitAndStartOperationCompleted, userState);
        }
        
        private void OnIOWatchdogInitAndStartOperationCompleted(object arg) {
            if ((this.IOWatchdogInitAndStartCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.IOWatchdogInitAndStartCompleted(this, new IOWatchdogInitAndStartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int IOWatchdogStopAndRelease(System.UInt64 ulOption, out int syserrno) {
            object[] results = this.Invoke("IOWatchdogStopAndRelease", new object[] {
                        ulOption});
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public System.IAsyncResult BeginIOWatchdogStopAndRelease(System.UInt64 ulOption, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("IOWatchdogStopAndRelease", new object[] {
                        ulOption}, callback, asyncState);
        }
        
        public int EndIOWatchdogStopAndRelease(System.IAsyncResult asyncResult, out int syserrno) {
            object[] results = this.EndInvoke(asyncResult);
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public void IOWatchdogStopAndReleaseAsync(System.UInt64 ulOption) {
            this.IOWatchdogStopAndReleaseAsync(ulOption, null);
        }
        
        public void IOWatchdogStopAndReleaseAsync(System.UInt64 ulOption, object userState) {
            if ((this.IOWatchdogStopAndReleaseOperationCompleted == null)) {
                this.IOWatchdogStopAndReleaseOperationCompleted = new System.Threading.SendOrPostCallback(this.OnIOWatchdogStopAndReleaseOperationCompleted);
            }
            this.InvokeAsync("IOWatchdogStopAndRelease", new object[] {
                        ulOption}, this.IOWatchdogStopAndReleaseOperationCompleted, userState);
        }
        
        private void OnIOWatchdogStopAndReleaseOperationCompleted(object arg) {
            if ((this.IOWatchdogStopAndReleaseCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.IOWatchdogStopAndReleaseCompleted(this, new IOWatchdogStopAndReleaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("sResponse")]
        public DefaultResponse IOWatchdogGetStatusAndValue(System.UInt64 ulOption, out System.UInt64 ulStatus, out System.UInt64 ulValue, out System.UInt64 ulInfo) {
            object[] results = this.Invoke("IOWatchdogGetStatusAndValue", new object[] {
                        ulOption});
            ulStatus = ((System.UInt64)(results[1]));
            ulValue = ((System.UInt64)(results[2]));
            ulInfo = ((System.UInt64)(results[3]));
            return ((DefaultResponse)(results[0]));
        }
        
        public System.IAsyncResult BeginIOWatchdogGetStatusAndValue(System.UInt64 ulOption, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("IOWatchdogGetStatusAndValue", new object[] {
                        ulOption}, callback, asyncState);
        }
        
        public DefaultResponse EndIOWatchdogGetStatusAndValue(System.IAsyncResult asyncResult, out System.UInt64 ulStatus, out System.UInt64 ulValue, out System.UInt64 ulInfo) {
            object[] results = this.EndInvoke(asyncResult);
            ulStatus = ((System.UInt64)(results[1]));
            ulValue = ((System.UInt64)(results[2]));
            ulInfo = ((System.UInt64)(results[3]));
            return ((DefaultResponse)(results[0]));
        }
        
        public void IOWatchdogGetStatusAndValueAsync(System.UInt64 ulOption) {
            this.IOWatchdogGetStatusAndValueAsync(ulOption, null);
        }
        
        public void IOWatchdogGetStatusAndValueAsync(System.UInt64 ulOption, object userState) {
            if ((this.IOWatchdogGetStatusAndValueOperationCompleted == null)) {
                this.IOWatchdogGetStatusAndValueOperationCompleted = new System.Threading.SendOrPostCallback(this.OnIOWatchdogGetStatusAndValueOperationCompleted);
            }
            this.InvokeAsync("IOWatchdogGetStatusAndValue", new object[] {
                        ulOption}, this.IOWatchdogGetStatusAndValueOperationCompleted, userState);
        }
        
        private void OnIOWatchdogGetStatusAndValueOperationCompleted(object arg) {
            if ((this.IOWatchdogGetStatusAndValueCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.IOWatchdogGetStatusAndValueCompleted(this, new IOWatchdogGetStatusAndValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int DigitalIOInitAndEnableSynchroLatch(System.UInt64 ulDataFormat, System.UInt64 ulOption01, System.UInt64 ulOption02, System.UInt64 ulOption03, out int syserrno) {
            object[] results = this.Invoke("DigitalIOInitAndEnableSynchroLatch", new object[] {
                        ulDataFormat,
                        ulOption01,
                        ulOption02,
                        ulOption03});
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapRpcMethodAttribute("", RequestNamespace="http://tempuri.org/MSXE1516.xsd", ResponseNamespace="http://tempuri.org/MSXE1516.x" +
            "sd")]
        [return: System.Xml.Serialization.SoapElementAttribute("iReturnValue")]
        public int DigitalIODisableAndReleaseSynchroLatch(System.UInt64 ulOption, out int syserrno) {
            object[] results = this.Invoke("DigitalIODisableAndReleaseSynchroLatch", new object[] {
                        ulOption});
            syserrno = ((int)(results[1]));
            return ((int)(results[0]));
        }
        
        public new void CancelAsync(object userState) {
            base.CancelAsync(userState);
        }
        
        private bool IsLocalFileSystemWebService(string url) {
            if (((url == null) 
                        || (url == string.Empty))) {
                return false;
            }
            System.Uri wsUri = new System.Uri(url);
            if (((wsUri.Port >= 1024) 
                        && (string.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) == 0))) {
                return true;
            }
            return false;
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.SoapTypeAttribute(Namespace="http://tempuri.org/MSXE1516.xsd")]
    public partial class DefaultResponse {
        
        public int iReturnValue;
        
        public int syserrno;
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void DigitalIOGetNumberCompletedEventHandler(object sender, DigitalIOGetNumberCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DigitalIOGetNumberCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal DigitalIOGetNumberCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public DefaultResponse Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((DefaultResponse)(this.results[0]));
            }
        }
        
        public System.UInt64 ulNumberOfDigitalIO {
            get {
                this.RaiseExceptionIfNecessary();
                return ((System.UInt64)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void DigitalIOInitPortConfigurationCompletedEventHandler(object sender, DigitalIOInitPortConfigurationCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DigitalIOInitPortConfigurationCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal DigitalIOInitPortConfigurationCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public int Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[0]));
            }
        }
        
        public int syserrno {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void DigitalIOReadChannelValueCompletedEventHandler(object sender, DigitalIOReadChannelValueCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DigitalIOReadChannelValueCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal DigitalIOReadChannelValueCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public DefaultResponse Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((DefaultResponse)(this.results[0]));
            }
        }
        
        public System.UInt64 ulValue {
            get {
                this.RaiseExceptionIfNecessary();
                return ((System.UInt64)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void DigitalIOReadAllChannelsValueCompletedEventHandler(object sender, DigitalIOReadAllChannelsValueCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DigitalIOReadAllChannelsValueCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal DigitalIOReadAllChannelsValueCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public DefaultResponse Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((DefaultResponse)(this.results[0]));
            }
        }
        
        public System.UInt64 ulValue {
            get {
                this.RaiseExceptionIfNecessary();
                return ((System.UInt64)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void DigitalIOWriteChannelValueCompletedEventHandler(object sender, DigitalIOWriteChannelValueCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DigitalIOWriteChannelValueCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal DigitalIOWriteChannelValueCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public int Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[0]));
            }
        }
        
        public int syserrno {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void DigitalIOWriteAllChannelsValueCompletedEventHandler(object sender, DigitalIOWriteAllChannelsValueCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DigitalIOWriteAllChannelsValueCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal DigitalIOWriteAllChannelsValueCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public int Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[0]));
            }
        }
        
        public int syserrno {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void DigitalIOReleasePortConfigurationCompletedEventHandler(object sender, DigitalIOReleasePortConfigurationCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DigitalIOReleasePortConfigurationCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal DigitalIOReleasePortConfigurationCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public int Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[0]));
            }
        }
        
        public int syserrno {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void DigitalIOTestShortCircuitCompletedEventHandler(object sender, DigitalIOTestShortCircuitCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DigitalIOTestShortCircuitCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal DigitalIOTestShortCircuitCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public DefaultResponse Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((DefaultResponse)(this.results[0]));
            }
        }
        
        public System.UInt64 ulValue {
            get {
                this.RaiseExceptionIfNecessary();
                return ((System.UInt64)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void DigitalIORearmShortCircuitCompletedEventHandler(object sender, DigitalIORearmShortCircuitCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DigitalIORearmShortCircuitCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal DigitalIORearmShortCircuitCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public int Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[0]));
            }
        }
        
        public int syserrno {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void DigitalIOInitAndEnableEventCompletedEventHandler(object sender, DigitalIOInitAndEnableEventCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DigitalIOInitAndEnableEventCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal DigitalIOInitAndEnableEventCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public int Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[0]));
            }
        }
        
        public int syserrno {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void DigitalIODisableAndReleaseEventCompletedEventHandler(object sender, DigitalIODisableAndReleaseEventCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DigitalIODisableAndReleaseEventCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal DigitalIODisableAndReleaseEventCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public int Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[0]));
            }
        }
        
        public int syserrno {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void DigitalIOSetInputFilterTimeCompletedEventHandler(object sender, DigitalIOSetInputFilterTimeCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DigitalIOSetInputFilterTimeCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal DigitalIOSetInputFilterTimeCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public int Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[0]));
            }
        }
        
        public int syserrno {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void IOWatchdogInitAndStartCompletedEventHandler(object sender, IOWatchdogInitAndStartCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class IOWatchdogInitAndStartCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal IOWatchdogInitAndStartCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public int Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[0]));
            }
        }
        
        public int syserrno {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void IOWatchdogStopAndReleaseCompletedEventHandler(object sender, IOWatchdogStopAndReleaseCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class IOWatchdogStopAndReleaseCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal IOWatchdogStopAndReleaseCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public int Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[0]));
            }
        }
        
        public int syserrno {
            get {
                this.RaiseExceptionIfNecessary();
                return ((int)(this.results[1]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    public delegate void IOWatchdogGetStatusAndValueCompletedEventHandler(object sender, IOWatchdogGetStatusAndValueCompletedEventArgs e);
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class IOWatchdogGetStatusAndValueCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal IOWatchdogGetStatusAndValueCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public DefaultResponse Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((DefaultResponse)(this.results[0]));
            }
        }
        
        public System.UInt64 ulStatus {
            get {
                this.RaiseExceptionIfNecessary();
                return ((System.UInt64)(this.results[1]));
            }
        }
        
        public System.UInt64 ulValue {
            get {
                this.RaiseExceptionIfNecessary();
                return ((System.UInt64)(this.results[2]));
            }
        }
        
        public System.UInt64 ulInfo {
            get {
                this.RaiseExceptionIfNecessary();
                return ((System.UInt64)(this.results[3]));
            }
        }
    }
}

#pragma warning restore 1591
