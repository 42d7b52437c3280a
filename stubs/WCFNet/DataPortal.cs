// Stand-in for the WCFNet business-object framework: the data portal. The maker's portal sends an
// object to a server; this one runs the object's own DataPortal_Create/Fetch/Insert/Update/
// Delete/Execute methods in the same process, inside a TransactionScope where the method asks
// for one with [Transactional(TransactionalTypes.TransactionScope)].
using System;
using System.Linq;
using System.Reflection;
using System.Transactions;

namespace WCFNet
{
    public static class DataPortal
    {
        /// <summary>Address of the business service on the server (set by the login dialogs).</summary>
        public static string Address { get; set; }
        /// <summary>Address of the file service on the server.</summary>
        public static string TFileAddress { get; set; }

        public static T Create<T>()
        {
            return (T)Create(typeof(T), null, false);
        }

        public static T Create<T>(object criteria)
        {
            return (T)Create(typeof(T), criteria, true);
        }

        private static object Create(Type type, object criteria, bool withCriteria)
        {
            object obj = Activator.CreateInstance(type, true);
            IEditableBusinessObject biz = obj as IEditableBusinessObject;
            if (biz != null) biz.MarkNewObject();
            if (withCriteria) Call(obj, "DataPortal_Create", criteria);
            else Call(obj, "DataPortal_Create");
            return obj;
        }

        public static T Fetch<T>()
        {
            object obj = Activator.CreateInstance(typeof(T), true);
            Call(obj, "DataPortal_Fetch");
            MarkFetched(obj);
            return (T)obj;
        }

        public static T Fetch<T>(object criteria)
        {
            object obj = Activator.CreateInstance(typeof(T), true);
            Call(obj, "DataPortal_Fetch", criteria);
            MarkFetched(obj);
            return (T)obj;
        }

        private static void MarkFetched(object obj)
        {
            IEditableBusinessObject biz = obj as IEditableBusinessObject;
            if (biz != null) biz.MarkOldObject();
        }

        public static T Update<T>(T obj)
        {
            IEditableBusinessObject biz = obj as IEditableBusinessObject;
            if (biz != null && !(obj is IEditableList))
            {
                if (biz.IsDeleted)
                {
                    if (!biz.IsNew) Call(obj, "DataPortal_DeleteSelf");
                    biz.MarkNewObject();
                    return obj;
                }
                if (biz.IsNew) Call(obj, "DataPortal_Insert");
                else Call(obj, "DataPortal_Update");
                biz.MarkOldObject();
                return obj;
            }
            Call(obj, "DataPortal_Update");
            return obj;
        }

        public static T Execute<T>(T command) where T : CommandBase
        {
            Call(command, "DataPortal_Execute");
            return command;
        }

        public static void Delete<T>(object criteria)
        {
            object obj = Activator.CreateInstance(typeof(T), true);
            Call(obj, "DataPortal_Delete", criteria);
        }

        /// <summary>
        /// Runs the named method of the object: the one, declared anywhere in its class chain,
        /// whose parameters best fit the arguments. A method taking <c>params object[]</c> gets
        /// the arguments as that array.
        /// </summary>
        internal static object Call(object target, string methodName, params object[] args)
        {
            MethodInfo method = FindMethod(target.GetType(), methodName, args);
            if (method == null)
                throw new NotSupportedException(string.Format("{0}.{1} is not implemented", target.GetType().Name, methodName));
            ParameterInfo[] pars = method.GetParameters();
            object[] callArgs = args;
            if (pars.Length == 1 && pars[0].ParameterType == typeof(object[]) && !(args.Length == 1 && args[0] is object[]))
                callArgs = new object[] { args };
            TransactionalAttribute tx = (TransactionalAttribute)Attribute.GetCustomAttribute(method, typeof(TransactionalAttribute));
            try
            {
                if (tx != null && tx.TransactionType == TransactionalTypes.TransactionScope)
                {
                    using (TransactionScope scope = new TransactionScope())
                    {
                        object result = method.Invoke(target, callArgs);
                        scope.Complete();
                        return result;
                    }
                }
                return method.Invoke(target, callArgs);
            }
            catch (TargetInvocationException ex)
            {
                if (ex.InnerException != null)
                    System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw();
                throw;
            }
        }

        internal static bool HasMethod(Type type, string methodName)
        {
            for (Type t = type; t != null; t = t.BaseType)
                if (t.GetMethods(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.DeclaredOnly).Any(m => m.Name == methodName))
                    return true;
            return false;
        }

        private static MethodInfo FindMethod(Type type, string methodName, object[] args)
        {
            MethodInfo best = null;
            int bestScore = -1;
            for (Type t = type; t != null; t = t.BaseType)
            {
                foreach (MethodInfo m in t.GetMethods(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.DeclaredOnly))
                {
                    if (m.Name != methodName || m.IsAbstract) continue;
                    int score = Score(m.GetParameters(), args);
                    // An override found lower in the chain wins over the base declaration.
                    if (score > bestScore) { best = m; bestScore = score; }
                }
            }
            return best;
        }

        private static int Score(ParameterInfo[] pars, object[] args)
        {
            if (pars.Length == 1 && pars[0].ParameterType == typeof(object[]))
                return 1;
            if (pars.Length != args.Length) return -1;
            int score = 2;
            for (int i = 0; i < pars.Length; i++)
            {
                Type pt = pars[i].ParameterType;
                if (args[i] == null)
                {
                    if (pt.IsValueType) return -1;
                    continue;
                }
                if (!pt.IsInstanceOfType(args[i])) return -1;
                // The closer the parameter type is to the argument's type, the better the fit.
                int depth = 0;
                for (Type a = args[i].GetType(); a != null && a != pt; a = a.BaseType) depth++;
                score += pt.IsInterface ? 1 : 1000 - Math.Min(depth, 999);
            }
            return score;
        }
    }
}
