// Stands in for the client-protocol base class of CookComputing.XmlRpc (XML-RPC.NET): a proxy class
// derived from it calls Invoke/BeginInvoke with the name of its own method, whose attributes give the
// remote name and the enum mapping. The call is an XML-RPC methodCall sent by HTTP POST to Url.
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Text;
using System.Threading;
using System.Xml.Linq;

namespace CookComputing.XmlRpc
{
    public class XmlRpcClientProtocol
    {
        /// <summary>The server's XML-RPC address.</summary>
        public string Url { get; set; }

        /// <summary>Calls the remote method named by the XmlRpcMethod attribute of clientObj's method methodName.</summary>
        public object Invoke(object clientObj, string methodName, params object[] parameters)
        {
            MethodInfo mi = Find(clientObj, methodName, parameters.Length);
            return Call(Url, Wire(mi), Mapping(mi), parameters, mi.ReturnType);
        }

        /// <summary>Starts the same call on the thread pool; End(Invoke) completes it.</summary>
        public IAsyncResult BeginInvoke(string methodName, object[] parameters, object clientObj, AsyncCallback callback, object asyncState)
        {
            MethodInfo mi = Find(clientObj, methodName, parameters.Length);
            string url = Url, wire = Wire(mi);
            EnumMapping mapping = Mapping(mi);
            return new XmlRpcAsyncResult(() => Call(url, wire, mapping, parameters, mi.ReturnType), callback, asyncState);
        }

        /// <summary>Waits for a call begun by BeginInvoke; a fault or transport error is thrown here.</summary>
        public object EndInvoke(IAsyncResult asyncResult)
        {
            return ((XmlRpcAsyncResult)asyncResult).End();
        }

        public T EndInvoke<T>(IAsyncResult asyncResult)
        {
            return (T)EndInvoke(asyncResult);
        }

        static MethodInfo Find(object clientObj, string methodName, int count)
        {
            MethodInfo mi = clientObj.GetType().GetMethods().FirstOrDefault(m => m.Name == methodName
                && m.GetParameters().Length == count && m.IsDefined(typeof(XmlRpcMethodAttribute), true));
            if (mi == null) throw new MissingMethodException(clientObj.GetType().Name, methodName);
            return mi;
        }

        static string Wire(MethodInfo mi)
        {
            return ((XmlRpcMethodAttribute)Attribute.GetCustomAttribute(mi, typeof(XmlRpcMethodAttribute), true)).Method;
        }

        internal static EnumMapping Mapping(MethodInfo mi)
        {
            var m = (XmlRpcEnumMappingAttribute)Attribute.GetCustomAttribute(mi, typeof(XmlRpcEnumMappingAttribute), true);
            return m == null ? EnumMapping.Number : m.Mapping;
        }

        /// <summary>Posts the methodCall and reads the reply as returnType; a fault becomes XmlRpcFaultException.</summary>
        internal static object Call(string url, string method, EnumMapping mapping, object[] args, Type returnType)
        {
            var call = new XElement("methodCall", new XElement("methodName", method),
                new XElement("params", args.Select(a => new XElement("param", XmlRpcValue.ToXml(a, mapping)))));
            byte[] body = Encoding.UTF8.GetBytes("<?xml version=\"1.0\"?>" + call.ToString(SaveOptions.DisableFormatting));
            var request = (HttpWebRequest)WebRequest.Create(url);
            request.Method = "POST";
            request.ContentType = "text/xml";
            request.ContentLength = body.Length;
            using (Stream s = request.GetRequestStream()) s.Write(body, 0, body.Length);
            XElement reply;
            using (WebResponse response = request.GetResponse())
            using (Stream s = response.GetResponseStream())
                reply = XElement.Load(s);
            XElement fault = reply.Element("fault");
            if (fault != null)
            {
                var f = (System.Collections.Generic.IDictionary<string, object>)XmlRpcValue.FromXml(fault.Element("value"), typeof(object));
                throw new XmlRpcFaultException(Convert.ToInt32(f["faultCode"]), Convert.ToString(f["faultString"]));
            }
            XElement value = reply.Elements("params").Elements("param").Elements("value").FirstOrDefault();
            if (returnType == typeof(void) || value == null) return null;
            return XmlRpcValue.FromXml(value, returnType);
        }
    }

    /// <summary>A call running on the thread pool.</summary>
    internal class XmlRpcAsyncResult : IAsyncResult
    {
        readonly ManualResetEvent done = new ManualResetEvent(false);
        object result;
        Exception error;

        public XmlRpcAsyncResult(Func<object> call, AsyncCallback callback, object state)
        {
            AsyncState = state;
            ThreadPool.QueueUserWorkItem(_ =>
            {
                try { result = call(); }
                catch (Exception ex) { error = ex; }
                IsCompleted = true;
                done.Set();
                if (callback != null) callback(this);
            });
        }

        public object AsyncState { get; private set; }
        public WaitHandle AsyncWaitHandle { get { return done; } }
        public bool CompletedSynchronously { get { return false; } }
        public bool IsCompleted { get; private set; }

        public object End()
        {
            done.WaitOne();
            if (error != null) throw error;
            return result;
        }
    }
}
