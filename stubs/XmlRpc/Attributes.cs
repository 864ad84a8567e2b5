// Stands in for CookComputing.XmlRpc (XML-RPC.NET), which is not to be had here: the attributes, enums,
// proxy interface and fault exception that the Flex client (005) uses. Written from 005's call sites.
using System;
using System.Runtime.Serialization;

namespace CookComputing.XmlRpc
{
    public enum EnumMapping { Number, String }

    public enum MappingAction { Ignore }

    public enum NullMappingAction { Error }

    /// <summary>Names the remote method a class or interface method calls.</summary>
    [AttributeUsage(AttributeTargets.Method)]
    public class XmlRpcMethodAttribute : Attribute
    {
        public XmlRpcMethodAttribute(string method) { Method = method; }
        public string Method { get; private set; }
    }

    /// <summary>Marks an interface method that starts the named remote call; its last two parameters are the callback and the state.</summary>
    [AttributeUsage(AttributeTargets.Method)]
    public class XmlRpcBeginAttribute : Attribute
    {
        public XmlRpcBeginAttribute(string method) { Method = method; }
        public string Method { get; private set; }
    }

    /// <summary>Marks an interface method that completes a call begun by the Begin method of the same name.</summary>
    [AttributeUsage(AttributeTargets.Method)]
    public class XmlRpcEndAttribute : Attribute { }

    /// <summary>How enum values go on the wire: by member name or by number (a property's own mapping wins).</summary>
    [AttributeUsage(AttributeTargets.Method | AttributeTargets.Property)]
    public class XmlRpcEnumMappingAttribute : Attribute
    {
        public XmlRpcEnumMappingAttribute(EnumMapping mapping) { Mapping = mapping; }
        public EnumMapping Mapping { get; private set; }
    }

    /// <summary>Struct members the reply lacks are left at their defaults.</summary>
    [AttributeUsage(AttributeTargets.Class | AttributeTargets.Struct)]
    public class XmlRpcMissingMappingAttribute : Attribute
    {
        public XmlRpcMissingMappingAttribute(MappingAction action) { Action = action; }
        public MappingAction Action { get; private set; }
    }

    /// <summary>With Error, sending a null value of this property fails instead of leaving the member out.</summary>
    [AttributeUsage(AttributeTargets.Property)]
    public class XmlRpcNullMappingAttribute : Attribute
    {
        public XmlRpcNullMappingAttribute(NullMappingAction action) { Action = action; }
        public NullMappingAction Action { get; private set; }
    }

    /// <summary>A proxy made by XmlRpcProxyGen; Url is where its calls go.</summary>
    public interface IXmlRpcProxy
    {
        string Url { get; set; }
    }

    /// <summary>The server answered with an XML-RPC fault. Serializable, so that it crosses an interface proxy.</summary>
    [Serializable]
    public class XmlRpcFaultException : Exception
    {
        public XmlRpcFaultException(int faultCode, string faultString) : base(faultString)
        {
            FaultCode = faultCode;
            FaultString = faultString;
        }

        protected XmlRpcFaultException(SerializationInfo info, StreamingContext context) : base(info, context)
        {
            FaultCode = info.GetInt32("FaultCode");
            FaultString = info.GetString("FaultString");
        }

        public override void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("FaultCode", FaultCode);
            info.AddValue("FaultString", FaultString);
        }

        public int FaultCode { get; private set; }
        public string FaultString { get; private set; }
    }
}
