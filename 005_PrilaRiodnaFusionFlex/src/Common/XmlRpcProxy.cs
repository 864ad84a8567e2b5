namespace PrilaRio.dnaFusion.Flex.Common
{
    using System.Reflection;
	
    using CookComputing.XmlRpc;

    /// <summary>
    /// Factory for typed XML-RPC proxies; each call returns a new proxy bound to the given URL.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public class XmlRpcProxy
    {
        /// <summary>
        /// Creates a new XmlRpcProxy set to the specified XML RPC URL.
        /// </summary>
        /// <typeparam name="T">The service interface you're trying to invoke.</typeparam>
        /// <param name="url">The XML RPC URL to point to.</param>
        /// <returns>The proxy pointing to the specified URL.</returns>
        public static T Create<T>(string url) where T : IXmlRpcProxy
        {
            T proxy = XmlRpcProxyGen.Create<T>();
            // The URL is assigned before the proxy is returned, so callers always receive a proxy
            // already pointed at url.
            proxy.Url = url;
            return proxy;
        }
    }
}
