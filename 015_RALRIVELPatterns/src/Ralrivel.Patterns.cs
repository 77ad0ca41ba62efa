/*
 * Broadcasts a message to registered observers, possibly across remoting boundaries, without
 * waiting for any of them. AttachObserver adds to one static list shared by every Subject.
 * SendMessage wraps each observer's ReceiveMessage in a delegate, starts it asynchronously and
 * passes that delegate to AsyncCallbackHandler through an AsyncCallbackData token. The handler
 * completes the call and discards its result.
 */
using System;
using System.Collections;

namespace RALRIVEL.Patterns
{
    /// <summary>
    /// Carries the delegate from SendMessage to AsyncCallbackHandler, which needs that same
    /// delegate instance to call EndInvoke.
    /// </summary>
    public class AsyncCallbackData
    {
        // Memebers:
        private ReceiveMessageEventHandler.ReceiveMessageDelegate mRemoteAsyncDelegate;

        // Properties:
        public ReceiveMessageEventHandler.ReceiveMessageDelegate RemoteAsyncDelegate
        {
            get { return mRemoteAsyncDelegate; }
            set { mRemoteAsyncDelegate = value; }
        }
    }

    public class MessageEventArgs : IMessageEventArgs
    {
        // Members:
        private IMessage mMessage;

        // Properties:
        public IMessage Message
        {
            get { return mMessage; }
        }

        // Constructor:
        public MessageEventArgs(IMessage message)
        {
            mMessage = message;
        }
    }

    public class ReceiveMessageEventHandler
    {
        // Delegate Function:
        public delegate Object ReceiveMessageDelegate(IMessageEventArgs args);
    }

    public class Subject : MarshalByRefObject, ISubject
    {
        // Memebers:
        public static ArrayList mObservers = new ArrayList();

        // Properties:
        public ArrayList Observers
        {
            // Returns the static list itself, so every Subject instance sees the same observers.
            get { return mObservers; }
        }

        // Functions:
        public void AttachObserver(IObserver observer)
        {
            lock (mObservers)
            {
                mObservers.Add(observer);
            }
        }

        public void SendMessage(IMessage message)
        {
            AsyncCallback callbackMethod;
            AsyncCallbackData userToken;
            ReceiveMessageEventHandler.ReceiveMessageDelegate eventHandler;

            // Locking the shared list keeps iteration stable here, as AttachObserver
            // takes this same lock.
            lock (mObservers)
            {
                foreach (IObserver observer in mObservers)
                {
                    callbackMethod = new AsyncCallback(AsyncCallbackHandler);
                    eventHandler = new ReceiveMessageEventHandler.ReceiveMessageDelegate(observer.ReceiveMessage);
                    userToken = new AsyncCallbackData();
                    userToken.RemoteAsyncDelegate = eventHandler;
                    // BeginInvoke returns at once, and the observer runs on a thread-pool thread.
                    // The token comes back as result.AsyncState, and the arguments are built
                    // separately for each observer.
                    eventHandler.BeginInvoke(GetMessageEventArgs(message), callbackMethod, userToken);
                }
            }
        }

        public static void AsyncCallbackHandler(IAsyncResult result)
        {
            AsyncCallbackData data = (AsyncCallbackData)result.AsyncState;
            try
            {
                // EndInvoke rethrows anything the observer threw, and its return value is ignored.
                data.RemoteAsyncDelegate.EndInvoke(result);
            }
            catch (Exception)
            {
                // A failing or disconnected observer must not bring down the process.
            }
        }

        /// <summary>
        /// Subclasses override this to wrap the message; the base version gives each observer null
        /// arguments.
        /// </summary>
        protected virtual IMessageEventArgs GetMessageEventArgs(IMessage message)
        {
            return null;
        }

        /// <summary>
        /// Returning null gives the remoted object an infinite lease, so it is not collected while
        /// clients still hold it.
        /// </summary>
        public override object InitializeLifetimeService()
        {
            return null;
        }      
    }

    public interface IMessageEventArgs
    {
        // Properties:
        IMessage Message { get; }
    }

    public interface IObserver
    {
        // Functions:
        Object ReceiveMessage(IMessageEventArgs args);
    }

    public interface ISubject
    {
        // Functions:
        void AttachObserver(IObserver observer);
        void SendMessage(IMessage message);
    }
}
