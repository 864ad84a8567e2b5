namespace PrilaRio.dnaFusion.Flex.Common
{
    using System.Reflection;

    using CookComputing.XmlRpc;

    /// <summary>
    /// FlexPermissions XML RPC protocol.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public interface IFlexPermissions : IAFlexService, IXmlRpcProxy
    {
        /// <summary>
        /// Gets the XML RPC methods the specified API key can invoke.
        /// </summary>
        /// <param name="apiKey">The API key to check.</param>
        /// <returns>A list of the XML RPC methods the specified API key can invoke.</returns>
        [XmlRpcMethod("FlexPermissions.CanInvoke")]
        string[] CanInvoke(string apiKey);

        /// <summary>
        /// Gets the XML RPC methods the specified API key cannot invoke.
        /// </summary>
        /// <param name="apiKey">The API key to check.</param>
        /// <returns>A list of the XML RPC methods the specified API key cannot invoke.</returns>
        [XmlRpcMethod("FlexPermissions.CanNotInvoke")]
        string[] CanNotInvoke(string apiKey);
    }
}
