/*
 * Lazily supplies per-thread instances of the project-wide objects (Computer, Application, User,
 * Forms, WebServices), each through its own ThreadSafeObjectProvider. On a thread's first read,
 * the provider's getter builds the object with its parameterless constructor, and later reads on
 * that thread get the same object. MyForms extends this to one default instance per form type.
 * Reading a form property creates the form when its field is null or the form is disposed, and
 * assigning null disposes it so the next read builds a new one. A thread-static table of types
 * under construction turns a form whose construction reads its own property back into an
 * InvalidOperationException rather than endless recursion.
 */
namespace Yuzu_Install_Tool.My
{
    [global::Microsoft.VisualBasic.CompilerServices.StandardModule]
    [global::Microsoft.VisualBasic.HideModuleName]
    [global::System.CodeDom.Compiler.GeneratedCode("MyTemplate", "11.0.0.0")]
    internal static class MyProject
    {
        /// <summary>
        /// The provider's cached value is thread-static, so each thread that reads Computer gets
        /// its own MyComputer and no two threads share one through this field.
        /// </summary>
        private static readonly ThreadSafeObjectProvider<global::Yuzu_Install_Tool.My.MyComputer> m_ComputerObjectProvider = new ThreadSafeObjectProvider<global::Yuzu_Install_Tool.My.MyComputer>();

        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Computer")]
        internal static global::Yuzu_Install_Tool.My.MyComputer Computer
        {
            [global::System.Diagnostics.DebuggerHidden]
            get
            {
                // The first read on a thread constructs the instance, and every later read on that
                // thread returns that same object.
                return m_ComputerObjectProvider.GetInstance;
            }
        }

        /// <summary>
        /// Follows the Computer provider's pattern: there is one MyApplication per thread, created
        /// on the first read of Application.
        /// </summary>
        private static readonly ThreadSafeObjectProvider<global::Yuzu_Install_Tool.My.MyApplication> m_AppObjectProvider = new ThreadSafeObjectProvider<global::Yuzu_Install_Tool.My.MyApplication>();

        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Application")]
        internal static global::Yuzu_Install_Tool.My.MyApplication Application
        {
            [global::System.Diagnostics.DebuggerHidden]
            get
            {
                return m_AppObjectProvider.GetInstance;
            }
        }

        /// <summary>
        /// User is built with its parameterless constructor, one per thread, on the first read of
        /// the User property on that thread.
        /// </summary>
        private static readonly ThreadSafeObjectProvider<global::Microsoft.VisualBasic.ApplicationServices.User> m_UserObjectProvider = new ThreadSafeObjectProvider<global::Microsoft.VisualBasic.ApplicationServices.User>();

        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.User")]
        internal static global::Microsoft.VisualBasic.ApplicationServices.User User
        {
            [global::System.Diagnostics.DebuggerHidden]
            get
            {
                return m_UserObjectProvider.GetInstance;
            }
        }

        /// <summary>
        /// Each thread has its own MyForms, so form default instances read through Forms are per
        /// thread as well. A form created on one thread is not the instance another thread sees.
        /// </summary>
        private static ThreadSafeObjectProvider<global::Yuzu_Install_Tool.My.MyProject.MyForms> m_MyFormsObjectProvider = new ThreadSafeObjectProvider<global::Yuzu_Install_Tool.My.MyProject.MyForms>();

        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Forms")]
        internal static global::Yuzu_Install_Tool.My.MyProject.MyForms Forms
        {
            [global::System.Diagnostics.DebuggerHidden]
            get
            {
                return m_MyFormsObjectProvider.GetInstance;
            }
        }

        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
        [global::Microsoft.VisualBasic.MyGroupCollection("System.Windows.Forms.Form", "Create__Instance__", "Dispose__Instance__", "My.MyProject.Forms")]
        internal sealed partial class MyForms
        {
            /// <summary>
            /// Returns Instance unchanged when it is live, and builds a fresh T when it is null or
            /// disposed. A form that was closed and disposed is therefore replaced on the next
            /// property read. Callers store the result back into their field, and that store is
            /// what keeps the cache.
            /// </summary>
            [global::System.Diagnostics.DebuggerHidden]
            private static T Create__Instance__<T>(T Instance) where T : global::System.Windows.Forms.Form, new()
            {
                // Local helper used inside the exception filter. It records the exception with
                // ProjectData.SetProjectError and returns true so the filter can go on to test
                // InnerException. Filters run before unwinding, so the error is recorded even when
                // the filter then declines.
                bool SetProjectError(global::System.Exception exception)
                {
                    global::Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(exception);
                    return true;
                }

                // A disposed form is treated the same as a missing one.
                if (Instance == null || Instance.IsDisposed)
                {
                    // The table is thread-static and created lazily, so on a thread's first
                    // creation it is still null and there is nothing to check.
                    if (m_FormBeingCreated != null)
                    {
                        if (m_FormBeingCreated.ContainsKey(typeof(T)))
                        {
                            // Finding T already in the table means T's construction on this thread
                            // has come back here for the same type, for example when a form's
                            // constructor reads its own Forms property. Throwing here stops what
                            // would otherwise be unbounded recursion.
                            throw new global::System.InvalidOperationException(global::Microsoft.VisualBasic.CompilerServices.Utils.GetResourceString("WinForms_RecursiveFormCreate"));
                        }
                    }
                    else
                    {
                        // Created here and not at declaration, because a ThreadStatic field starts
                        // out null on every thread.
                        m_FormBeingCreated = new global::System.Collections.Hashtable();
                    }

                    // Marks T as under construction before its constructor runs; only the key is
                    // used, and the value stays null. Add would throw on a duplicate key, but the
                    // check above has already ruled that out.
                    m_FormBeingCreated.Add(typeof(T), null);
                    try
                    {
                        // new T() on a generic type parameter goes through
                        // Activator.CreateInstance, so an exception thrown inside the form's
                        // constructor arrives wrapped in a TargetInvocationException.
                        return new T();
                    }
                    catch (global::System.Reflection.TargetInvocationException ex) when (SetProjectError(ex) && ex.InnerException is not null)
                    {
                        // Unwraps the constructor's failure. The message embeds the inner
                        // exception's message, and the inner exception is kept as InnerException,
                        // so the caller sees the real cause and not the reflection wrapper.
                        string projectError = global::Microsoft.VisualBasic.CompilerServices.Utils.GetResourceString("WinForms_SeeInnerException", ex.InnerException.Message);
                        // A TargetInvocationException without an inner exception fails the filter
                        // and propagates unchanged, after SetProjectError has already recorded it.
                        throw new global::System.InvalidOperationException(projectError, ex.InnerException);
                    }
                    finally
                    {
                        // Removing T in finally, after success or failure, lets a later read
                        // retry. Without it, one failed construction would make every later read
                        // of that form on this thread report recursive creation.
                        m_FormBeingCreated.Remove(typeof(T));
                    }
                }

                // A live, undisposed instance is handed back untouched, so repeated reads return
                // the same form.
                return Instance;
            }

            /// <summary>
            /// Disposes the form and clears the caller's field through ref, so the next getter read
            /// sees null and builds a new form. The setters reach this only with a non-null field,
            /// because assigning null to a field that is already null returns early at
            /// ReferenceEquals.
            /// </summary>
            [global::System.Diagnostics.DebuggerHidden]
            private void Dispose__Instance__<T>(ref T instance) where T : global::System.Windows.Forms.Form
            {
                instance.Dispose();
                // Clearing the field matters even though the getter would also replace a disposed
                // form. Without it, the field would hold a disposed object until the next read.
                instance = null;
            }

            /// <summary>
            /// Keyed by form Type. ThreadStatic gives each thread its own table, so creations on
            /// different threads never trip each other's recursion check.
            /// </summary>
            [global::System.ThreadStatic]
            private static global::System.Collections.Hashtable m_FormBeingCreated;

            [global::System.Diagnostics.DebuggerHidden]
            [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
            public MyForms()
            {
            }

            /// <summary>
            /// Equals, GetHashCode and ToString only delegate to the base implementation; the
            /// EditorBrowsable attributes hide them from member lists on Forms.
            /// </summary>
            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public override bool Equals(object o)
            {
                return base.Equals(o);
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public override int GetHashCode()
            {
                return base.GetHashCode();
            }

            /// <summary>
            /// Hides Object.GetType for callers that hold a MyForms-typed reference and returns
            /// MyForms's own Type. A call through an object-typed reference still uses
            /// Object.GetType.
            /// </summary>
            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            internal new global::System.Type GetType()
            {
                return typeof(global::Yuzu_Install_Tool.My.MyProject.MyForms);
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public override string ToString()
            {
                return base.ToString();
            }

            // Forms

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.AboutMe m_AboutMe;

            /// <summary>
            /// Default AboutMe instance: a read creates or revives it through Create__Instance__,
            /// and a write accepts only null.
            /// </summary>
            public global::Yuzu_Install_Tool.AboutMe AboutMe
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    // Writing the result back to m_AboutMe is what caches it, so the next read
                    // finds a live form and returns it unchanged.
                    m_AboutMe = Create__Instance__(m_AboutMe);
                    return m_AboutMe;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    // Assigning the current instance, or assigning null when the field is already
                    // null, does nothing. This also keeps Dispose__Instance__ from being reached
                    // with a null field.
                    if (ReferenceEquals(value, m_AboutMe))
                        return;
                    if (value is not null)
                    {
                        // Any other non-null value is refused, so the property only ever holds a
                        // form its own getter built.
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    // A null assignment disposes the form and clears the field, and the next read
                    // builds a new AboutMe.
                    Dispose__Instance__(ref m_AboutMe);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.AddEmu m_AddEmu;

            /// <summary>
            /// Uses the same create-on-read, dispose-on-null logic as AboutMe, backed by m_AddEmu.
            /// </summary>
            public global::Yuzu_Install_Tool.AddEmu AddEmu
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_AddEmu = Create__Instance__(m_AddEmu);
                    return m_AddEmu;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_AddEmu))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_AddEmu);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.ChangeLogDisplay m_ChangeLogDisplay;

            /// <summary>
            /// Uses the same pattern, backed by m_ChangeLogDisplay; reading it again after a null
            /// assignment yields a new form.
            /// </summary>
            public global::Yuzu_Install_Tool.ChangeLogDisplay ChangeLogDisplay
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_ChangeLogDisplay = Create__Instance__(m_ChangeLogDisplay);
                    return m_ChangeLogDisplay;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_ChangeLogDisplay))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_ChangeLogDisplay);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.Donation m_Donation;

            /// <summary>
            /// Uses the same pattern, backed by m_Donation.
            /// </summary>
            public global::Yuzu_Install_Tool.Donation Donation
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_Donation = Create__Instance__(m_Donation);
                    return m_Donation;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_Donation))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_Donation);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.Form1 m_Form1;

            /// <summary>
            /// Uses the same pattern, backed by m_Form1; any non-null value other than the current
            /// instance throws ArgumentException.
            /// </summary>
            public global::Yuzu_Install_Tool.Form1 Form1
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_Form1 = Create__Instance__(m_Form1);
                    return m_Form1;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_Form1))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_Form1);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.HTTPError m_HTTPError;

            /// <summary>
            /// Uses the same pattern, backed by m_HTTPError; a disposed instance is replaced on the
            /// next read.
            /// </summary>
            public global::Yuzu_Install_Tool.HTTPError HTTPError
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_HTTPError = Create__Instance__(m_HTTPError);
                    return m_HTTPError;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_HTTPError))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_HTTPError);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.Insted m_Insted;

            /// <summary>
            /// Uses the same pattern, backed by m_Insted.
            /// </summary>
            public global::Yuzu_Install_Tool.Insted Insted
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_Insted = Create__Instance__(m_Insted);
                    return m_Insted;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_Insted))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_Insted);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.MsgS m_MsgS;

            /// <summary>
            /// Uses the same pattern, backed by m_MsgS.
            /// </summary>
            public global::Yuzu_Install_Tool.MsgS MsgS
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_MsgS = Create__Instance__(m_MsgS);
                    return m_MsgS;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_MsgS))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_MsgS);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.QuesInst m_QuesInst;

            /// <summary>
            /// Uses the same pattern, backed by m_QuesInst.
            /// </summary>
            public global::Yuzu_Install_Tool.QuesInst QuesInst
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_QuesInst = Create__Instance__(m_QuesInst);
                    return m_QuesInst;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_QuesInst))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_QuesInst);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.ReleaseManage m_ReleaseManage;

            /// <summary>
            /// Uses the same pattern, backed by m_ReleaseManage.
            /// </summary>
            public global::Yuzu_Install_Tool.ReleaseManage ReleaseManage
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_ReleaseManage = Create__Instance__(m_ReleaseManage);
                    return m_ReleaseManage;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_ReleaseManage))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_ReleaseManage);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.ResDown m_ResDown;

            /// <summary>
            /// Uses the same pattern, backed by m_ResDown.
            /// </summary>
            public global::Yuzu_Install_Tool.ResDown ResDown
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_ResDown = Create__Instance__(m_ResDown);
                    return m_ResDown;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_ResDown))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_ResDown);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.UpdateKey m_UpdateKey;

            /// <summary>
            /// Uses the same pattern, backed by m_UpdateKey.
            /// </summary>
            public global::Yuzu_Install_Tool.UpdateKey UpdateKey
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_UpdateKey = Create__Instance__(m_UpdateKey);
                    return m_UpdateKey;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_UpdateKey))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_UpdateKey);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.VerList m_VerList;

            /// <summary>
            /// Uses the same pattern, backed by m_VerList.
            /// </summary>
            public global::Yuzu_Install_Tool.VerList VerList
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_VerList = Create__Instance__(m_VerList);
                    return m_VerList;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_VerList))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_VerList);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.YuzuUpdate m_YuzuUpdate;

            /// <summary>
            /// Uses the same pattern, backed by m_YuzuUpdate.
            /// </summary>
            public global::Yuzu_Install_Tool.YuzuUpdate YuzuUpdate
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_YuzuUpdate = Create__Instance__(m_YuzuUpdate);
                    return m_YuzuUpdate;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_YuzuUpdate))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_YuzuUpdate);
                }
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            public global::Yuzu_Install_Tool.YuzuUpdateLog m_YuzuUpdateLog;

            /// <summary>
            /// Uses the same pattern, backed by m_YuzuUpdateLog, and like the others it is per
            /// thread because its MyForms holder is.
            /// </summary>
            public global::Yuzu_Install_Tool.YuzuUpdateLog YuzuUpdateLog
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    m_YuzuUpdateLog = Create__Instance__(m_YuzuUpdateLog);
                    return m_YuzuUpdateLog;
                }
                [global::System.Diagnostics.DebuggerHidden]
                set
                {
                    if (ReferenceEquals(value, m_YuzuUpdateLog))
                        return;
                    if (value is not null)
                    {
                        throw new global::System.ArgumentException("Property can only be set to Nothing");
                    }
                    Dispose__Instance__(ref m_YuzuUpdateLog);
                }
            }
        }

        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
        [global::Microsoft.VisualBasic.MyGroupCollection("System.Web.Services.Protocols.SoapHttpClientProtocol", "Create__Instance__", "Dispose__Instance__", "")]
        internal sealed partial class MyWebServices
        {
            /// <summary>
            /// These overrides only delegate to the base implementation; the attributes hide them
            /// from member lists.
            /// </summary>
            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            [global::System.Diagnostics.DebuggerHidden]
            public override bool Equals(object o)
            {
                return base.Equals(o);
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            [global::System.Diagnostics.DebuggerHidden]
            public override int GetHashCode()
            {
                return base.GetHashCode();
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            [global::System.Diagnostics.DebuggerHidden]
            internal new global::System.Type GetType()
            {
                // Returns MyWebServices's own Type for callers holding a MyWebServices-typed
                // reference.
                return typeof(global::Yuzu_Install_Tool.My.MyProject.MyWebServices);
            }

            [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
            [global::System.Diagnostics.DebuggerHidden]
            public override string ToString()
            {
                return base.ToString();
            }

            /// <summary>
            /// Unlike the form version, only null triggers creation. There is no disposed check and
            /// no recursion guard, and T needs only a parameterless constructor.
            /// </summary>
            [global::System.Diagnostics.DebuggerHidden]
            private static T Create__Instance__<T>(T instance) where T : new()
            {
                if (instance is null)
                    return new T();

                return instance;
            }

            /// <summary>
            /// Only resets the reference to its default; unlike the form version, it does not call
            /// Dispose on the instance.
            /// </summary>
            [global::System.Diagnostics.DebuggerHidden]
            private void Dispose__Instance__<T>(ref T instance)
            {
                instance = default;
            }

            [global::System.Diagnostics.DebuggerHidden]
            [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
            public MyWebServices()
            {
            }
        }

        /// <summary>
        /// Provider behind WebServices, following the same per-thread pattern as the others.
        /// </summary>
        private static readonly ThreadSafeObjectProvider<global::Yuzu_Install_Tool.My.MyProject.MyWebServices> m_MyWebServicesObjectProvider = new ThreadSafeObjectProvider<global::Yuzu_Install_Tool.My.MyProject.MyWebServices>();

        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.WebServices")]
        internal static global::Yuzu_Install_Tool.My.MyProject.MyWebServices WebServices
        {
            [global::System.Diagnostics.DebuggerHidden]
            get
            {
                return m_MyWebServicesObjectProvider.GetInstance;
            }
        }

        /// <summary>
        /// Hands out one T per thread, built with T's parameterless constructor on that thread's
        /// first read of GetInstance.
        /// </summary>
        [global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
        [global::System.Runtime.InteropServices.ComVisible(false)]
        internal sealed class ThreadSafeObjectProvider<T>
            where T : new()
        {
            /// <summary>
            /// Because the field is both static and ThreadStatic, storage is per closed generic
            /// type and per thread, not per provider object. Two providers for the same T on one
            /// thread would return the same value.
            /// </summary>
            [global::System.ThreadStatic]
            private static T m_ThreadStaticValue;

            internal T GetInstance
            {
                [global::System.Diagnostics.DebuggerHidden]
                get
                {
                    // A ThreadStatic field starts out null on every thread, so each thread's first
                    // read constructs its own T. No lock is used, because no other thread reads or
                    // writes this thread's slot.
                    if (m_ThreadStaticValue is null)
                        m_ThreadStaticValue = new T();

                    return m_ThreadStaticValue;
                }
            }

            [global::System.Diagnostics.DebuggerHidden]
            [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
            public ThreadSafeObjectProvider()
            {
            }
        }
    }
}
