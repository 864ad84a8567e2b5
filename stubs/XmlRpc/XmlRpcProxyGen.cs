// Stands in for XmlRpcProxyGen of CookComputing.XmlRpc (XML-RPC.NET): makes a run-time implementation
// of a proxy interface (Url, [XmlRpcMethod], [XmlRpcBegin]/[XmlRpcEnd] methods) with RealProxy.
using System;
using System.Linq;
using System.Reflection;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;

namespace CookComputing.XmlRpc
{
    public static class XmlRpcProxyGen
    {
        public static T Create<T>()
        {
            return (T)new InterfaceProxy(typeof(T)).GetTransparentProxy();
        }

        class InterfaceProxy : RealProxy
        {
            /// <summary>
            /// Url starts null and changes only through set_Url; the library's proxy also takes a
            /// starting Url from an XmlRpcUrl attribute on the interface, which this stub does not
            /// read.
            /// </summary>
            string url;

            public InterfaceProxy(Type type) : base(type) { }

            public override IMessage Invoke(IMessage msg)
            {
                var call = (IMethodCallMessage)msg;
                var mi = (MethodInfo)call.MethodBase;
                object[] args = call.Args;
                try
                {
                    object ret = null;
                    var method = (XmlRpcMethodAttribute)Attribute.GetCustomAttribute(mi, typeof(XmlRpcMethodAttribute));
                    var begin = (XmlRpcBeginAttribute)Attribute.GetCustomAttribute(mi, typeof(XmlRpcBeginAttribute));
                    if (mi.Name == "get_Url") ret = url;
                    else if (mi.Name == "set_Url") url = (string)args[0];
                    else if (method != null)
                        ret = XmlRpcClientProtocol.Call(url, method.Method, XmlRpcClientProtocol.Mapping(mi), args, mi.ReturnType);
                    else if (begin != null)
                    {
                        // The End method of the same name gives the type the reply is read as.
                        Type result = mi.DeclaringType.GetMethod("End" + mi.Name.Substring(5)).ReturnType;
                        int n = args.Length - 2;
                        string u = url;
                        EnumMapping mapping = XmlRpcClientProtocol.Mapping(mi);
                        ret = new XmlRpcAsyncResult(() => XmlRpcClientProtocol.Call(u, begin.Method, mapping, args.Take(n).ToArray(), result),
                            (AsyncCallback)args[n], args[n + 1]);
                    }
                    else if (mi.IsDefined(typeof(XmlRpcEndAttribute), false))
                    {
                        ret = ((XmlRpcAsyncResult)args[0]).End();
                        if (mi.ReturnType == typeof(void)) ret = null;
                    }
                    else throw new NotSupportedException(mi.Name);
                    return new ReturnMessage(ret, null, 0, call.LogicalCallContext, call);
                }
                catch (Exception ex)
                {
                    return new ReturnMessage(ex, call);
                }
            }
        }
    }
}
