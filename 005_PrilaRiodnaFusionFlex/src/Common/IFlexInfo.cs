namespace PrilaRio.dnaFusion.Flex.Common
{
    using System.Reflection;

    using CookComputing.XmlRpc;

    /// <summary>
    /// FlexInfo XML RPC protocol.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public interface IFlexInfo : IAFlexService, IXmlRpcProxy
    {
        /// <summary>
        /// Gets the clients known to the XML RPC service.
        /// </summary>
        /// <returns>A list of the clients.</returns>
        [XmlRpcMethod("FlexInfo.Clients")]
        FlexClient[] Clients();

        /// <summary>
        /// Gets the XML RPC service's version number.
        /// </summary>
        /// <returns>The XML RPC service's version number.</returns>
        [XmlRpcMethod("FlexInfo.Version")]
        string Version();
    }
}
