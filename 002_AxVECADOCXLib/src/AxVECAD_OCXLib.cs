/*
 * Exposes an ActiveX control hosted through the Windows Forms AxHost base class: events that
 * client code can subscribe to, and methods that forward calls to the control. Each event keeps
 * its subscribers in its own private delegate field, and its add and remove accessors update that
 * field with a compare-and-exchange retry loop, so concurrent subscriptions never drop a handler.
 * The methods share the ocx field: each one first checks that ocx is set, and throws
 * InvalidActiveXStateException if it is not. Otherwise it passes its arguments through and returns
 * the control's result unchanged.
 */
using System;
using System.Windows.Forms;

namespace AxVECAD_OCXLib
{
    public partial class AxVecad : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Handlers for this event live in the field viewHandlers. Adding and removing swap that field with a
        /// compare-and-exchange loop rather than a lock, so subscription from several threads never
        /// loses a handler.
        /// </summary>
        public event _DVecadEvents_ViewEventHandler View
        {
            add
            {
                // The first read of viewHandlers is a plain field read. If it is stale, the first
                // CompareExchange does not match it, writes nothing and hands back the real
                // current value, so a stale start costs one extra pass and never a lost handler.
                _DVecadEvents_ViewEventHandler current = viewHandlers, previous;
                // Worked trace: the list is null and thread A takes null as its snapshot. Thread B
                // then adds h2, so viewHandlers becomes h2. A's swap finds h2, not null, writes
                // nothing and returns h2. A retries with h2 as its snapshot and stores the list h2
                // then h1.
                do
                {
                    previous = current;
                    // Delegates are immutable, so Combine builds a new list and leaves the
                    // snapshot as it was. If another thread changed viewHandlers after the snapshot,
                    // CompareExchange writes nothing and returns the newer value, which becomes
                    // the next snapshot. Combine with a null list returns the handler itself, and
                    // combining with a null value returns the snapshot unchanged.
                    current = System.Threading.Interlocked.CompareExchange(ref viewHandlers, (_DVecadEvents_ViewEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Removal uses the same retry loop as add, so a removal racing an addition on another
            // thread cannot overwrite the new handler with a list built from an older snapshot.
            remove
            {
                // The snapshot is taken once before the loop; each later pass reuses the value
                // returned by the failed swap instead of reading viewHandlers again.
                _DVecadEvents_ViewEventHandler current = viewHandlers, previous;
                do
                {
                    previous = current;
                    // Remove drops the last occurrence of value from the list. If value is not in
                    // the list, or is null, the snapshot comes back unchanged and the swap stores
                    // the same reference. Removing the only handler leaves viewHandlers null, so whatever
                    // raises the event has to allow for null.
                    current = System.Threading.Interlocked.CompareExchange(ref viewHandlers, (_DVecadEvents_ViewEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        /// <summary>
        /// Subscribers attach under the name EngraveEvent. The handlers live only in
        /// engraveHandlers, so a handler added here is not seen by any other event in this class.
        /// </summary>
        public event _DVecadEvents_EngraveEventHandler EngraveEvent
        {
            add
            {
                // Same lock-free pattern as View, on the field engraveHandlers. A handler added twice is called
                // twice and needs two removals.
                _DVecadEvents_EngraveEventHandler current = engraveHandlers, previous;
                do
                {
                    // previous keeps the exact reference this pass expects to find in
                    // engraveHandlers; the swap succeeds only if the field still holds that same
                    // object.
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref engraveHandlers, (_DVecadEvents_EngraveEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Remove matches handlers by delegate equality, that is the same target object and the
            // same method. A value with no match leaves engraveHandlers as it was and raises no
            // error.
            remove
            {
                _DVecadEvents_EngraveEventHandler current = engraveHandlers, previous;
                do
                {
                    previous = current;
                    // When the removed handler was the last one, Remove returns null and the swap
                    // stores null. After a removal that finds its handler, the field is either a
                    // shorter list or null, never an empty list object.
                    current = System.Threading.Interlocked.CompareExchange(ref engraveHandlers, (_DVecadEvents_EngraveEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EntEraseEventHandler EntErase
        {
            // Combine appends value after the handlers already present, so when the list is
            // invoked its handlers run in the order they were added.
            add
            {
                // Same lock-free pattern as View, on the field entEraseHandlers.
                _DVecadEvents_EntEraseEventHandler current = entEraseHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref entEraseHandlers, (_DVecadEvents_EntEraseEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Remove takes out the last matching occurrence. With the list a, b, a, removing a
            // leaves a, b, so the copy added first keeps its earlier place.
            remove
            {
                _DVecadEvents_EntEraseEventHandler current = entEraseHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref entEraseHandlers, (_DVecadEvents_EntEraseEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EntMoveEventHandler EntMove
        {
            // The loop has no retry limit. It repeats only while another thread changes
            // entMoveHandlers between the snapshot and the swap, and each failed pass starts again
            // from the newer value.
            add
            {
                // Same lock-free pattern as View, on the field entMoveHandlers.
                _DVecadEvents_EntMoveEventHandler current = entMoveHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref entMoveHandlers, (_DVecadEvents_EntMoveEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Removing from entMoveHandlers has no effect on cEntMoveHandlers. A handler attached
            // to both EntMove and CEntMove needs one removal on each event.
            remove
            {
                _DVecadEvents_EntMoveEventHandler current = entMoveHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref entMoveHandlers, (_DVecadEvents_EntMoveEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntGetNameEventHandler CEntGetName
        {
            // If value is itself a multicast delegate, Combine appends each of its handlers in
            // order. Removing it later matches only if that whole sequence still appears as one
            // run in the list.
            add
            {
                // Same lock-free pattern as View, on the field cEntGetNameHandlers.
                _DVecadEvents_CEntGetNameEventHandler current = cEntGetNameHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntGetNameHandlers, (_DVecadEvents_CEntGetNameEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // A multicast value with handlers x, y is removed only where x, y appear together.
            // From the list x, z, y nothing is removed, because the two are not adjacent.
            remove
            {
                _DVecadEvents_CEntGetNameEventHandler current = cEntGetNameHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntGetNameHandlers, (_DVecadEvents_CEntGetNameEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntGetPropsEventHandler CEntGetProps
        {
            // The cast back to the handler type is needed because Combine and Remove return
            // System.Delegate. Both operands share this handler type, so the result is either that
            // type or null, and the cast does not fail.
            add
            {
                // Same lock-free pattern as View, on the field cEntGetPropsHandlers.
                _DVecadEvents_CEntGetPropsEventHandler current = cEntGetPropsHandlers, previous;
                do
                {
                    previous = current;
                    // Interlocked.CompareExchange issues a full memory barrier. A thread that
                    // later reads cEntGetPropsHandlers therefore sees a fully built delegate list,
                    // not a partly written one.
                    current = System.Threading.Interlocked.CompareExchange(ref cEntGetPropsHandlers, (_DVecadEvents_CEntGetPropsEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntGetPropsEventHandler current = cEntGetPropsHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntGetPropsHandlers, (_DVecadEvents_CEntGetPropsEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntPutPropEventHandler CEntPutProp
        {
            // Combine runs inside the loop on purpose: each pass must build its list from the
            // snapshot it is about to compare against. A list built once before the loop would
            // drop any handler another thread added in the meantime.
            add
            {
                // Same lock-free pattern as View, on the field cEntPutPropHandlers.
                _DVecadEvents_CEntPutPropEventHandler current = cEntPutPropHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntPutPropHandlers, (_DVecadEvents_CEntPutPropEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // A failed attempt throws away the list that Remove built. Only the pass whose swap
            // succeeds publishes a result, so cEntPutPropHandlers never holds a half-finished
            // list.
            remove
            {
                _DVecadEvents_CEntPutPropEventHandler current = cEntPutPropHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntPutPropHandlers, (_DVecadEvents_CEntPutPropEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntGetExtsEventHandler CEntGetExts
        {
            // The exit test uses ReferenceEquals because the swap wrote exactly when the returned
            // reference is the snapshot object. An equality test would treat another equal list as
            // success and lose this addition.
            add
            {
                // Same lock-free pattern as View, on the field cEntGetExtsHandlers.
                _DVecadEvents_CEntGetExtsEventHandler current = cEntGetExtsHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntGetExtsHandlers, (_DVecadEvents_CEntGetExtsEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // The field changes only through compare-and-exchange, so two threads that each remove
            // a different handler both succeed. One of them simply takes a second pass over the
            // other's result.
            remove
            {
                _DVecadEvents_CEntGetExtsEventHandler current = cEntGetExtsHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntGetExtsHandlers, (_DVecadEvents_CEntGetExtsEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntNumGripsEventHandler CEntNumGrips
        {
            // Each change installs a new list object in cEntNumGripsHandlers. Any list already
            // read out of the field keeps its handlers even if this accessor runs while that list
            // is being used.
            add
            {
                // Same lock-free pattern as View, on the field cEntNumGripsHandlers.
                _DVecadEvents_CEntNumGripsEventHandler current = cEntNumGripsHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntNumGripsHandlers, (_DVecadEvents_CEntNumGripsEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Removing while another thread holds an earlier list does not change that list; the
            // removed handler is left out only of lists read after the swap.
            remove
            {
                _DVecadEvents_CEntNumGripsEventHandler current = cEntNumGripsHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntNumGripsHandlers, (_DVecadEvents_CEntNumGripsEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntGetGripEventHandler CEntGetGrip
        {
            // Adding the same handler object again puts a second entry into cEntGetGripHandlers.
            // The entries are counted, not merged.
            add
            {
                // Same lock-free pattern as View, on the field cEntGetGripHandlers.
                _DVecadEvents_CEntGetGripEventHandler current = cEntGetGripHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntGetGripHandlers, (_DVecadEvents_CEntGetGripEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Each successful removal takes out one entry. A handler that was added three times
            // stays subscribed until remove has run three times.
            remove
            {
                _DVecadEvents_CEntGetGripEventHandler current = cEntGetGripHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntGetGripHandlers, (_DVecadEvents_CEntGetGripEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntMoveGripEventHandler CEntMoveGrip
        {
            // When no other thread touches cEntMoveGripHandlers, the loop runs once: the swap
            // finds the snapshot, stores the new list and returns the snapshot, which ends the
            // loop.
            add
            {
                // Same lock-free pattern as View, on the field cEntMoveGripHandlers.
                _DVecadEvents_CEntMoveGripEventHandler current = cEntMoveGripHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntMoveGripHandlers, (_DVecadEvents_CEntMoveGripEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // A null value makes Remove return the snapshot. The swap then stores the same
            // reference back and the loop ends after one pass with nothing changed.
            remove
            {
                _DVecadEvents_CEntMoveGripEventHandler current = cEntMoveGripHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntMoveGripHandlers, (_DVecadEvents_CEntMoveGripEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntMoveEventHandler CEntMove
        {
            add
            {
                // Same lock-free pattern as View, on the field cEntMoveHandlers. This field is separate from entMoveHandlers,
                // which backs EntMove, so the two events keep separate handler lists.
                _DVecadEvents_CEntMoveEventHandler current = cEntMoveHandlers, previous;
                do
                {
                    previous = current;
                    // This field is updated on its own. Two threads, one adding to CEntMove and
                    // one to EntMove, never make each other retry, because they compare and
                    // exchange different fields.
                    current = System.Threading.Interlocked.CompareExchange(ref cEntMoveHandlers, (_DVecadEvents_CEntMoveEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntMoveEventHandler current = cEntMoveHandlers, previous;
                do
                {
                    previous = current;
                    // As for every event here, removing from cEntMoveHandlers never touches
                    // entMoveHandlers, even when the same method is attached to both events.
                    current = System.Threading.Interlocked.CompareExchange(ref cEntMoveHandlers, (_DVecadEvents_CEntMoveEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntRotateEventHandler CEntRotate
        {
            // Subscribing to CEntRotate and to EntRotate is independent. The same method can be
            // attached to both, and each event calls it from its own list.
            add
            {
                // Same lock-free pattern as View, on the field cEntRotateHandlers. This list is separate from entRotateHandlers,
                // which backs EntRotate.
                _DVecadEvents_CEntRotateEventHandler current = cEntRotateHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntRotateHandlers, (_DVecadEvents_CEntRotateEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Only cEntRotateHandlers is read and written here; the swap target and the snapshot
            // always refer to the same field.
            remove
            {
                _DVecadEvents_CEntRotateEventHandler current = cEntRotateHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntRotateHandlers, (_DVecadEvents_CEntRotateEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntScaleEventHandler CEntScale
        {
            // The accessor does not check value before combining. A null value leaves
            // cEntScaleHandlers as it was, and the loop still ends after one successful pass.
            add
            {
                // Same lock-free pattern as View, on the field cEntScaleHandlers. This list is separate from entScaleHandlers,
                // which backs EntScale.
                _DVecadEvents_CEntScaleEventHandler current = cEntScaleHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntScaleHandlers, (_DVecadEvents_CEntScaleEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // A removal that finds no match still writes through the swap, but it stores the same
            // reference it found, so a reader sees no change.
            remove
            {
                _DVecadEvents_CEntScaleEventHandler current = cEntScaleHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntScaleHandlers, (_DVecadEvents_CEntScaleEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntMirrorEventHandler CEntMirror
        {
            // Accessors of this kind are safe to call from several threads at once. No lock is
            // held, so a subscriber cannot block another thread while a handler list is being
            // built.
            add
            {
                // Same lock-free pattern as View, on the field cEntMirrorHandlers.
                _DVecadEvents_CEntMirrorEventHandler current = cEntMirrorHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntMirrorHandlers, (_DVecadEvents_CEntMirrorEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Two threads removing the same single entry at once both finish. The first takes out
            // the entry, and the second retries on the shorter list, finds no match and stores it
            // unchanged.
            remove
            {
                _DVecadEvents_CEntMirrorEventHandler current = cEntMirrorHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntMirrorHandlers, (_DVecadEvents_CEntMirrorEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntDisplayEventHandler CEntDisplay
        {
            // Combine never changes the delegate it is given. The snapshot in previous stays valid
            // to compare against even after the new list has been built.
            add
            {
                // Same lock-free pattern as View, on the field cEntDisplayHandlers.
                _DVecadEvents_CEntDisplayEventHandler current = cEntDisplayHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntDisplayHandlers, (_DVecadEvents_CEntDisplayEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // cEntDisplayHandlers ends up null once every handler is gone, just as an event that
            // never had a subscriber would be.
            remove
            {
                _DVecadEvents_CEntDisplayEventHandler current = cEntDisplayHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cEntDisplayHandlers, (_DVecadEvents_CEntDisplayEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EntLoadEventHandler EntLoad
        {
            // After the swap has succeeded, the added handler is in entLoadHandlers for any later
            // read; a read already made keeps the list it had.
            add
            {
                // Same lock-free pattern as View, on the field entLoadHandlers.
                _DVecadEvents_EntLoadEventHandler current = entLoadHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref entLoadHandlers, (_DVecadEvents_EntLoadEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Removing from entLoadHandlers has no effect on lists already read from it; only
            // reads made after the swap see the shorter list.
            remove
            {
                _DVecadEvents_EntLoadEventHandler current = entLoadHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref entLoadHandlers, (_DVecadEvents_EntLoadEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EntCopyEventHandler EntCopy
        {
            // A handler attached to EntCopy is kept only in entCopyHandlers; no other event in
            // this class reads that field.
            add
            {
                // Same lock-free pattern as View, on the field entCopyHandlers.
                _DVecadEvents_EntCopyEventHandler current = entCopyHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref entCopyHandlers, (_DVecadEvents_EntCopyEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Repeated remove calls for a handler no longer in entCopyHandlers each pass once
            // through the loop and change nothing.
            remove
            {
                _DVecadEvents_EntCopyEventHandler current = entCopyHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref entCopyHandlers, (_DVecadEvents_EntCopyEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CCmdExecuteEventHandler CCmdExecute
        {
            // The subscription order in cCmdExecuteHandlers is the order in which the swaps
            // succeeded. Under contention, that is not always the order in which add was called.
            add
            {
                // Same lock-free pattern as View, on the field cCmdExecuteHandlers.
                _DVecadEvents_CCmdExecuteEventHandler current = cCmdExecuteHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cCmdExecuteHandlers, (_DVecadEvents_CCmdExecuteEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Removal keeps the order of the remaining handlers: taking b out of a, b, c leaves a,
            // c.
            remove
            {
                _DVecadEvents_CCmdExecuteEventHandler current = cCmdExecuteHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cCmdExecuteHandlers, (_DVecadEvents_CCmdExecuteEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CCmdMouseMoveEventHandler CCmdMouseMove
        {
            // This accessor does no work beyond the swap, so subscribing to CCmdMouseMove costs
            // the same whether or not the event is ever raised.
            add
            {
                // Same lock-free pattern as View, on the field cCmdMouseMoveHandlers.
                _DVecadEvents_CCmdMouseMoveEventHandler current = cCmdMouseMoveHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cCmdMouseMoveHandlers, (_DVecadEvents_CCmdMouseMoveEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // When a handler is removed while another thread adds a handler to
            // cCmdMouseMoveHandlers, the loop ensures the final list keeps the new handler and
            // drops only the removed one.
            remove
            {
                _DVecadEvents_CCmdMouseMoveEventHandler current = cCmdMouseMoveHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref cCmdMouseMoveHandlers, (_DVecadEvents_CCmdMouseMoveEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_MouseSnapEventHandler MouseSnap
        {
            // Each pass allocates at most one new delegate list, and a failed pass discards it.
            // Heavy contention on mouseSnapHandlers costs extra allocation but never corrupts the
            // list.
            add
            {
                // Same lock-free pattern as View, on the field mouseSnapHandlers.
                _DVecadEvents_MouseSnapEventHandler current = mouseSnapHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref mouseSnapHandlers, (_DVecadEvents_MouseSnapEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Removing value from mouseSnapHandlers compares by target and method, so passing a
            // newly created delegate for the same instance method on the same object still
            // matches.
            remove
            {
                _DVecadEvents_MouseSnapEventHandler current = mouseSnapHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref mouseSnapHandlers, (_DVecadEvents_MouseSnapEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_PolyFillEventHandler PolyFill
        {
            // The retry test is on the reference returned by CompareExchange, not on a re-read of
            // polyFillHandlers. A separate read could observe a later change and end the loop on
            // the wrong condition.
            add
            {
                // Same lock-free pattern as View, on the field polyFillHandlers.
                _DVecadEvents_PolyFillEventHandler current = polyFillHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref polyFillHandlers, (_DVecadEvents_PolyFillEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Removal of polyFillHandlers entries uses the same snapshot, Remove and swap steps; a
            // contended pass starts again from the newer list.
            remove
            {
                _DVecadEvents_PolyFillEventHandler current = polyFillHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref polyFillHandlers, (_DVecadEvents_PolyFillEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EntRotateEventHandler EntRotate
        {
            // EntRotate keeps its handlers in entRotateHandlers, which is separate from
            // cEntRotateHandlers; each event reaches only its own subscribers.
            add
            {
                // Same lock-free pattern as View, on the field entRotateHandlers.
                _DVecadEvents_EntRotateEventHandler current = entRotateHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref entRotateHandlers, (_DVecadEvents_EntRotateEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Taking a handler off EntRotate does not detach it from CEntRotate, even when it is
            // the same method.
            remove
            {
                _DVecadEvents_EntRotateEventHandler current = entRotateHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref entRotateHandlers, (_DVecadEvents_EntRotateEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EntScaleEventHandler EntScale
        {
            // EntScale and CEntScale have separate handler types and separate fields, so a
            // delegate built for one cannot be passed to the other's accessors.
            add
            {
                // Same lock-free pattern as View, on the field entScaleHandlers.
                _DVecadEvents_EntScaleEventHandler current = entScaleHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref entScaleHandlers, (_DVecadEvents_EntScaleEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // As for the other events, a removal that empties entScaleHandlers stores null there.
            remove
            {
                _DVecadEvents_EntScaleEventHandler current = entScaleHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref entScaleHandlers, (_DVecadEvents_EntScaleEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_MouseWheelEventHandler MouseWheelEvent
        {
            add
            {
                // Same lock-free pattern as View, on the field mouseWheelHandlers. This event is declared
                // separately from the MouseWheel event inherited from Control, so a handler
                // attached there is not called for this one.
                _DVecadEvents_MouseWheelEventHandler current = mouseWheelHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref mouseWheelHandlers, (_DVecadEvents_MouseWheelEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // Removing a handler from MouseWheelEvent changes only mouseWheelHandlers. Handlers on
            // the inherited MouseWheel event stay attached.
            remove
            {
                _DVecadEvents_MouseWheelEventHandler current = mouseWheelHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref mouseWheelHandlers, (_DVecadEvents_MouseWheelEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_BlockCreateEventHandler BlockCreate
        {
            // This is the same add loop as View, on blockCreateHandlers. The last event in the
            // class follows the same rules as all the others.
            add
            {
                // Same lock-free pattern as View, on the field blockCreateHandlers.
                _DVecadEvents_BlockCreateEventHandler current = blockCreateHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref blockCreateHandlers, (_DVecadEvents_BlockCreateEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            // blockCreateHandlers drops one matching entry per successful removal, and becomes
            // null when the last one goes.
            remove
            {
                _DVecadEvents_BlockCreateEventHandler current = blockCreateHandlers, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref blockCreateHandlers, (_DVecadEvents_BlockCreateEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        /// <summary>
        /// hEnt and bLock pass through untouched. The wrapper makes no range or validity check on
        /// either, so bad values reach the control as they are.
        /// </summary>
        public virtual void EntityPutLocked(int hEnt, int bLock)
        {
            // When ocx is null, the call throws InvalidActiveXStateException carrying the method
            // name and the MethodInvoke kind, rather than failing later with a null dereference.
            if (ocx == null)
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityPutLocked", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            // Any exception the control raises during the call reaches the caller; nothing here
            // catches it.
            ocx.EntityPutLocked(hEnt, bLock);
        }

        /// <summary>
        /// Returns the sbyte the control gives back for hEnt, with no conversion or check added by
        /// the wrapper.
        /// </summary>
        public virtual sbyte AddEdge(int hEnt)
        {
            if (ocx == null)
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddEdge", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            // The result is held in a local and returned as it is; the wrapper gives no meaning to
            // any value.
            sbyte returnValue = ocx.AddEdge(hEnt);
            return returnValue;
        }

        /// <summary>
        /// x and y are forwarded as doubles with no conversion, so they must already be in the
        /// units and coordinate system the control uses.
        /// </summary>
        public virtual sbyte EntityTrim(int hEnt, double x, double y)
        {
            if (ocx == null)
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityTrim", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            // The control's sbyte result for the trim request goes back to the caller unchanged.
            sbyte returnValue = ocx.EntityTrim(hEnt, x, y);
            return returnValue;
        }

        /// <summary>
        /// Has the same shape as EntityTrim: the ocx check, then a direct call with hEnt, x and y,
        /// then the control's sbyte returned unchanged.
        /// </summary>
        public virtual sbyte EntityExtend(int hEnt, double x, double y)
        {
            if (ocx == null)
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityExtend", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            sbyte returnValue = ocx.EntityExtend(hEnt, x, y);
            return returnValue;
        }

        /// <summary>
        /// color is an int handed to the control as is. The wrapper neither packs nor validates it.
        /// </summary>
        public virtual void SelColor(int color)
        {
            if (ocx == null)
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            // The call returns nothing, so only an exception from the control can tell the caller
            // that the call failed.
            ocx.SelColor(color);
        }
    }
}
