// Stand-in for the WCFNet business-object framework: ApplicationContext (current user, portal
// settings) and SysEventLog (the framework's event log, written here to System.Diagnostics.Trace).
using System;
using System.Diagnostics;
using System.Security.Principal;

namespace WCFNet
{
    public static class ApplicationContext
    {
        private static IPrincipal _user = new GenericPrincipal(new GenericIdentity(string.Empty), new string[0]);

        /// <summary>The signed-in user of this process; unauthenticated until a login sets it.</summary>
        public static IPrincipal User
        {
            get { return _user; }
            set { _user = value ?? new GenericPrincipal(new GenericIdentity(string.Empty), new string[0]); }
        }

        /// <summary>Name of the client proxy type. The portal of this stand-in always runs in-process.</summary>
        public static string DataPortalProxy { get; set; }
    }

    public static class SysEventLog
    {
        public static void WriteEntry(string source, string message, EventLogEntryType type, int eventId)
        {
            Trace.WriteLine(string.Format("{0:yyyy-MM-dd HH:mm:ss} {1} {2} [{3}] {4}", DateTime.Now, source, type, eventId, message));
        }
    }

    /// <summary>Supplies the channel an object is sent through.</summary>
    public interface IChannelFactory
    {
        string Address { get; }
    }

    /// <summary>An object that chooses its own channel to the server.</summary>
    public interface IMannualChannel
    {
        IChannelFactory ChannelFactory { get; set; }
    }

    public enum TransactionalTypes
    {
        EnterpriseServices,
        TransactionScope,
        Manual
    }

    [AttributeUsage(AttributeTargets.Method)]
    public sealed class TransactionalAttribute : Attribute
    {
        public TransactionalAttribute(TransactionalTypes transactionType) { TransactionType = transactionType; }
        public TransactionalTypes TransactionType { get; private set; }
    }

    [AttributeUsage(AttributeTargets.Method)]
    public sealed class RunLocalAttribute : Attribute
    {
    }

    /// <summary>Criteria that carries one value to a DataPortal_Fetch/Delete method.</summary>
    [Serializable]
    public class SingleCriteria<B, C>
    {
        private readonly C _value;
        public SingleCriteria(C value) { _value = value; }
        public C Value { get { return _value; } }
    }
}

namespace WCFNet.Server
{
    public static class DataPortal
    {
        /// <summary>Server debug logging; off unless a host turns it on.</summary>
        public static bool WCFServerDebug { get; set; }
    }
}

namespace WCFNet.Core
{
    public class ChildChangedEventArgs : EventArgs
    {
    }
}
