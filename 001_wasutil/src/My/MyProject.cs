/*
 * Provides the My.Computer, My.Application, My.User and My.WebServices objects through static
 * properties. Each property reads from a ThreadSafeObjectProvider, which creates its object on
 * first access and caches it in a ContextValue. ContextValue keeps a separate value per thread or
 * web request context, so each context gets its own instance. MyWebServices carries the attribute
 * and helper methods the Visual Basic compiler uses to expose web service proxy classes as
 * properties.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using MyServices = Microsoft.VisualBasic.MyServices;

namespace was.util.My
{

    [Microsoft.VisualBasic.CompilerServices.StandardModule()]
    [global::Microsoft.VisualBasic.HideModuleName]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("MyTemplate", "8.0.0.0")]
    internal sealed class MyProject
    {

        /// <summary>
        /// The providers are created when the type initializes; the objects they hand out are
        /// created only when first requested.
        /// </summary>
        private readonly static ThreadSafeObjectProvider<MyComputer> m_ComputerObjectProvider = new ThreadSafeObjectProvider<MyComputer>();

        private readonly static ThreadSafeObjectProvider<MyApplication> m_AppObjectProvider = new ThreadSafeObjectProvider<MyApplication>();

        private readonly static ThreadSafeObjectProvider<global::Microsoft.VisualBasic.ApplicationServices.User> m_UserObjectProvider = new ThreadSafeObjectProvider<global::Microsoft.VisualBasic.ApplicationServices.User>();

        private readonly static ThreadSafeObjectProvider<MyWebServices> m_MyWebServicesObjectProvider = new ThreadSafeObjectProvider<MyWebServices>();

        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Computer")]
        internal static MyComputer Computer
        {
            [DebuggerHidden]
            get
            {
                // The first read in a context constructs a MyComputer; later reads in that context
                // return the same object.
                return m_ComputerObjectProvider.GetInstance;
            }
        }

        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Application")]
        internal static MyApplication Application
        {
            [DebuggerHidden]
            get
            {
                return m_AppObjectProvider.GetInstance;
            }
        }

        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.User")]
        internal static global::Microsoft.VisualBasic.ApplicationServices.User User
        {
            [DebuggerHidden]
            get
            {
                return m_UserObjectProvider.GetInstance;
            }
        }

        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.WebServices")]
        internal static MyWebServices WebServices
        {
            [DebuggerHidden]
            get
            {
                return m_MyWebServicesObjectProvider.GetInstance;
            }
        }

        /// <summary>
        /// Tells the compiler to add a property here for each class derived from
        /// SoapHttpClientProtocol. The properties get their object through Create__Instance__ and
        /// clear it through Dispose__Instance__.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never)]
        [global::Microsoft.VisualBasic.MyGroupCollection("System.Web.Services.Protocols.SoapHttpClientProtocol", "Create__Instance__", "Dispose__Instance__", "")]
        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
        internal sealed class MyWebServices
        {

            [EditorBrowsable(EditorBrowsableState.Never)]
            [DebuggerHidden]
            public override bool Equals(object o)
            {
                // GetObjectValue copies a boxed value type before the base comparison, so the
                // comparison does not see a shared box.
                return base.Equals(RuntimeHelpers.GetObjectValue(o));
            }

            [EditorBrowsable(EditorBrowsableState.Never)]
            [DebuggerHidden]
            public override int GetHashCode()
            {
                return base.GetHashCode();
            }

            [EditorBrowsable(EditorBrowsableState.Never)]
            [DebuggerHidden]
            internal new global::System.Type GetType()
            {
                return typeof(MyWebServices);
            }

            [EditorBrowsable(EditorBrowsableState.Never)]
            [DebuggerHidden]
            public override string ToString()
            {
                return base.ToString();
            }

            /// <summary>
            /// Returns the existing proxy, or a new one when the backing field is null. Repeated
            /// property reads therefore reuse one instance until it is disposed.
            /// </summary>
            [DebuggerHidden]
            private static T Create__Instance__<T>(T instance) where T : new()
            {
                if (instance == null)
                {
                    return new T();
                }

                return instance;
            }

            /// <summary>
            /// Resets the backing field to default, so the next property read creates a fresh
            /// instance through Create__Instance__.
            /// </summary>
            [DebuggerHidden]
            private void Dispose__Instance__<T>(ref T instance)
            {
                instance = default(T);
            }

            [EditorBrowsable(EditorBrowsableState.Never)]
            [DebuggerHidden]
            public MyWebServices()
            {
            }
        }

        [global::System.Runtime.InteropServices.ComVisible(false)]
        [global::System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
        [EditorBrowsable(EditorBrowsableState.Never)]
        internal sealed class ThreadSafeObjectProvider<T> where T : new()
        {

            private readonly MyServices.Internal.ContextValue<T> m_Context;

            internal T GetInstance
            {
                [DebuggerHidden]
                get
                {
                    // No lock is taken, because the value belongs to the current context only. A
                    // null value, whether never set or cleared, triggers creation through
                    // Activator.CreateInstance and is then stored for later reads.
                    T obj = this.m_Context.Value;
                    if (obj == null)
                    {
                        obj = Activator.CreateInstance<T>();
                        m_Context.Value = obj;
                    }
                    return obj;
                }
            }

            [EditorBrowsable(EditorBrowsableState.Never)]
            [DebuggerHidden]
            public ThreadSafeObjectProvider() : base()
            {
                // Each provider owns its own ContextValue, so the four cached objects do not
                // overwrite one another.
                m_Context = new MyServices.Internal.ContextValue<T>();
            }
        }
    }
}
