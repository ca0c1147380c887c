/*
 * Lets the two event providers implement their event interfaces: each event is implemented
 * explicitly, so it is reached only through __ActiveRed_Event or __clsActiveRed_Event, and its add
 * and remove accessors hand the handler unchanged to the provider's add_ or remove_ method of the
 * same name.
 */
namespace VeldaNor
{
    /// <summary>
    /// The events of each event interface, handed to the provider's add_ and remove_ methods in
    /// Interop.cs.
    /// </summary>
    internal sealed partial class __ActiveRed_EventProvider
    {
        /// <summary>
        /// Because the event is explicit, it is not visible on a variable of the provider's own
        /// type; the clsActiveRed stub reaches it through its field typed as __clsActiveRed_Event.
        /// </summary>
        event VeldaNor.__ActiveRed_DeviceAvailableChangedEventHandler VeldaNor.__ActiveRed_Event.DeviceAvailableChanged
        {
            add { add_DeviceAvailableChanged(value); }
            remove { remove_DeviceAvailableChanged(value); }
        }

        event VeldaNor.__ActiveRed_SendingEventHandler VeldaNor.__ActiveRed_Event.Sending
        {
            add { add_Sending(value); }
            remove { remove_Sending(value); }
        }

        event VeldaNor.__ActiveRed_ReceivingEventHandler VeldaNor.__ActiveRed_Event.Receiving
        {
            add { add_Receiving(value); }
            remove { remove_Receiving(value); }
        }

        event VeldaNor.__ActiveRed_ReceivedEventHandler VeldaNor.__ActiveRed_Event.Received
        {
            add { add_Received(value); }
            remove { remove_Received(value); }
        }
    }

    internal sealed partial class __clsActiveRed_EventProvider
    {
        /// <summary>
        /// __clsActiveRed_Event has PropertyChanged on top of the four events that
        /// __ActiveRed_Event has; the four shared names take handler types of their own, so a
        /// handler for one provider's event does not fit the other's.
        /// </summary>
        event VeldaNor.__clsActiveRed_PropertyChangedEventHandler VeldaNor.__clsActiveRed_Event.PropertyChanged
        {
            add { add_PropertyChanged(value); }
            remove { remove_PropertyChanged(value); }
        }

        event VeldaNor.__clsActiveRed_DeviceAvailableChangedEventHandler VeldaNor.__clsActiveRed_Event.DeviceAvailableChanged
        {
            add { add_DeviceAvailableChanged(value); }
            remove { remove_DeviceAvailableChanged(value); }
        }

        event VeldaNor.__clsActiveRed_SendingEventHandler VeldaNor.__clsActiveRed_Event.Sending
        {
            add { add_Sending(value); }
            remove { remove_Sending(value); }
        }

        event VeldaNor.__clsActiveRed_ReceivingEventHandler VeldaNor.__clsActiveRed_Event.Receiving
        {
            add { add_Receiving(value); }
            remove { remove_Receiving(value); }
        }

        event VeldaNor.__clsActiveRed_ReceivedEventHandler VeldaNor.__clsActiveRed_Event.Received
        {
            add { add_Received(value); }
            remove { remove_Received(value); }
        }
    }
}
