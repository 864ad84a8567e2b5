namespace PrilaRio.dnaFusion.Flex.Common
{
    using System;
    using System.ComponentModel;
    using System.Reflection;

    using CookComputing.XmlRpc;

    /// <summary>
    /// Base of the Flex service proxy classes: the XML-RPC client protocol gives them Url, Invoke,
    /// BeginInvoke and EndInvoke.
    /// </summary>
    [Obfuscation(Exclude = true)]
    public class AFlexService : XmlRpcClientProtocol
    {
        public AFlexService() : base()
        {
        }
    }

    /// <summary>
    /// Marks a synchronous Flex service interface.
    /// </summary>
    public interface IAFlexService
    {
    }

    /// <summary>
    /// Marks an asynchronous (Begin/End) Flex service interface.
    /// </summary>
    public interface IAFlexService_Async
    {
    }

    /// <summary>
    /// Base of the Flex data classes, which announce a changed property by name.
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    public class ComplexType : INotifyPropertyChanged
    {
        [field: NonSerialized]
        public event PropertyChangedEventHandler PropertyChanged;

        protected void TriggerPropertyChanged(string propertyName)
        {
            PropertyChangedEventHandler handler = PropertyChanged;
            if (handler != null)
                handler(this, new PropertyChangedEventArgs(propertyName));
        }
    }

    /// <summary>
    /// A client known to the XML RPC service (FlexInfo.Clients).
    /// </summary>
    [Serializable]
    [Obfuscation(Exclude = true)]
    [XmlRpcMissingMapping(MappingAction.Ignore)]
    public class FlexClient : ComplexType
    {
        string __Name;
        string __Version;
        public virtual string Name { get { return __Name; } set { if (__Name != value) { __Name = value; TriggerPropertyChanged("Name"); } } }
        public virtual string Version { get { return __Version; } set { if (__Version != value) { __Version = value; TriggerPropertyChanged("Version"); } } }
    }
}
