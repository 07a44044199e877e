using System;
using System.Windows.Forms;

namespace AxVECAD_OCXLib
{
    public partial class AxVecad : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Handlers for this event live in the field ae. Adding and removing swap that field with a
        /// compare-and-exchange loop rather than a lock, so subscription from several threads never
        /// loses a handler.
        /// </summary>
        public event _DVecadEvents_ViewEventHandler View
        {
            add
            {
                // Take a snapshot of the list. The loop below only publishes a new list if the
                // field still holds this snapshot at the moment of the swap.
                _DVecadEvents_ViewEventHandler current = ae, previous;
                do
                {
                    previous = current;
                    // Delegates are immutable, so Combine builds a new list and leaves the
                    // snapshot as it was. If another thread changed ae after the snapshot,
                    // CompareExchange writes nothing and returns the newer value, which becomes
                    // the next snapshot. Combine with a null list returns the handler itself, and
                    // combining with a null value returns the snapshot unchanged.
                    current = System.Threading.Interlocked.CompareExchange(ref ae, (_DVecadEvents_ViewEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_ViewEventHandler current = ae, previous;
                do
                {
                    previous = current;
                    // Remove drops the last occurrence of value from the list. If value is not in
                    // the list, or is null, the snapshot comes back unchanged and the swap stores
                    // the same reference. Removing the only handler leaves ae null, so whatever
                    // raises the event has to allow for null.
                    current = System.Threading.Interlocked.CompareExchange(ref ae, (_DVecadEvents_ViewEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EngraveEventHandler EngraveEvent
        {
            add
            {
                // Same lock-free pattern as View, on the field af. A handler added twice is called
                // twice and needs two removals.
                _DVecadEvents_EngraveEventHandler current = af, previous;
                do
                {
                    previous = current;
                    // The cast is needed because Combine returns the base Delegate type. The
                    // pieces always share this handler type, so the cast cannot fail here.
                    current = System.Threading.Interlocked.CompareExchange(ref af, (_DVecadEvents_EngraveEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_EngraveEventHandler current = af, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref af, (_DVecadEvents_EngraveEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EntEraseEventHandler EntErase
        {
            add
            {
                // Same lock-free pattern as View, on the field ag.
                _DVecadEvents_EntEraseEventHandler current = ag, previous;
                do
                {
                    previous = current;
                    // If the exchange fails, the loop repeats with the value another thread
                    // stored. A new list is combined from that value, so its handlers are kept.
                    current = System.Threading.Interlocked.CompareExchange(ref ag, (_DVecadEvents_EntEraseEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_EntEraseEventHandler current = ag, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ag, (_DVecadEvents_EntEraseEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EntMoveEventHandler EntMove
        {
            add
            {
                // Same lock-free pattern as View, on the field ah.
                _DVecadEvents_EntMoveEventHandler current = ah, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ah, (_DVecadEvents_EntMoveEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_EntMoveEventHandler current = ah, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ah, (_DVecadEvents_EntMoveEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntGetNameEventHandler CEntGetName
        {
            add
            {
                // Same lock-free pattern as View, on the field ai.
                _DVecadEvents_CEntGetNameEventHandler current = ai, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ai, (_DVecadEvents_CEntGetNameEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntGetNameEventHandler current = ai, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ai, (_DVecadEvents_CEntGetNameEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntGetPropsEventHandler CEntGetProps
        {
            add
            {
                // Same lock-free pattern as View, on the field aj.
                _DVecadEvents_CEntGetPropsEventHandler current = aj, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref aj, (_DVecadEvents_CEntGetPropsEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntGetPropsEventHandler current = aj, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref aj, (_DVecadEvents_CEntGetPropsEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntPutPropEventHandler CEntPutProp
        {
            add
            {
                // Same lock-free pattern as View, on the field ak.
                _DVecadEvents_CEntPutPropEventHandler current = ak, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ak, (_DVecadEvents_CEntPutPropEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntPutPropEventHandler current = ak, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ak, (_DVecadEvents_CEntPutPropEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntGetExtsEventHandler CEntGetExts
        {
            add
            {
                // Same lock-free pattern as View, on the field al.
                _DVecadEvents_CEntGetExtsEventHandler current = al, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref al, (_DVecadEvents_CEntGetExtsEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntGetExtsEventHandler current = al, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref al, (_DVecadEvents_CEntGetExtsEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntNumGripsEventHandler CEntNumGrips
        {
            add
            {
                // Same lock-free pattern as View, on the field am.
                _DVecadEvents_CEntNumGripsEventHandler current = am, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref am, (_DVecadEvents_CEntNumGripsEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntNumGripsEventHandler current = am, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref am, (_DVecadEvents_CEntNumGripsEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntGetGripEventHandler CEntGetGrip
        {
            add
            {
                // Same lock-free pattern as View, on the field an.
                _DVecadEvents_CEntGetGripEventHandler current = an, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref an, (_DVecadEvents_CEntGetGripEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntGetGripEventHandler current = an, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref an, (_DVecadEvents_CEntGetGripEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntMoveGripEventHandler CEntMoveGrip
        {
            add
            {
                // Same lock-free pattern as View, on the field ao.
                _DVecadEvents_CEntMoveGripEventHandler current = ao, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ao, (_DVecadEvents_CEntMoveGripEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntMoveGripEventHandler current = ao, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ao, (_DVecadEvents_CEntMoveGripEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntMoveEventHandler CEntMove
        {
            add
            {
                // Same lock-free pattern as View, on the field ap. This field is separate from ah,
                // which backs EntMove, so the two events keep separate handler lists.
                _DVecadEvents_CEntMoveEventHandler current = ap, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ap, (_DVecadEvents_CEntMoveEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntMoveEventHandler current = ap, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ap, (_DVecadEvents_CEntMoveEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntRotateEventHandler CEntRotate
        {
            add
            {
                // Same lock-free pattern as View, on the field aq. This list is separate from bb,
                // which backs EntRotate.
                _DVecadEvents_CEntRotateEventHandler current = aq, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref aq, (_DVecadEvents_CEntRotateEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntRotateEventHandler current = aq, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref aq, (_DVecadEvents_CEntRotateEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntScaleEventHandler CEntScale
        {
            add
            {
                // Same lock-free pattern as View, on the field ar. This list is separate from bc,
                // which backs EntScale.
                _DVecadEvents_CEntScaleEventHandler current = ar, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ar, (_DVecadEvents_CEntScaleEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntScaleEventHandler current = ar, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ar, (_DVecadEvents_CEntScaleEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntMirrorEventHandler CEntMirror
        {
            add
            {
                // Same lock-free pattern as View, on the field at.
                _DVecadEvents_CEntMirrorEventHandler current = at, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref at, (_DVecadEvents_CEntMirrorEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntMirrorEventHandler current = at, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref at, (_DVecadEvents_CEntMirrorEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CEntDisplayEventHandler CEntDisplay
        {
            add
            {
                // Same lock-free pattern as View, on the field au.
                _DVecadEvents_CEntDisplayEventHandler current = au, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref au, (_DVecadEvents_CEntDisplayEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CEntDisplayEventHandler current = au, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref au, (_DVecadEvents_CEntDisplayEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EntLoadEventHandler EntLoad
        {
            add
            {
                // Same lock-free pattern as View, on the field av.
                _DVecadEvents_EntLoadEventHandler current = av, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref av, (_DVecadEvents_EntLoadEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_EntLoadEventHandler current = av, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref av, (_DVecadEvents_EntLoadEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EntCopyEventHandler EntCopy
        {
            add
            {
                // Same lock-free pattern as View, on the field aw.
                _DVecadEvents_EntCopyEventHandler current = aw, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref aw, (_DVecadEvents_EntCopyEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_EntCopyEventHandler current = aw, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref aw, (_DVecadEvents_EntCopyEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CCmdExecuteEventHandler CCmdExecute
        {
            add
            {
                // Same lock-free pattern as View, on the field ax.
                _DVecadEvents_CCmdExecuteEventHandler current = ax, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ax, (_DVecadEvents_CCmdExecuteEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CCmdExecuteEventHandler current = ax, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ax, (_DVecadEvents_CCmdExecuteEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_CCmdMouseMoveEventHandler CCmdMouseMove
        {
            add
            {
                // Same lock-free pattern as View, on the field ay.
                _DVecadEvents_CCmdMouseMoveEventHandler current = ay, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ay, (_DVecadEvents_CCmdMouseMoveEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_CCmdMouseMoveEventHandler current = ay, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ay, (_DVecadEvents_CCmdMouseMoveEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_MouseSnapEventHandler MouseSnap
        {
            add
            {
                // Same lock-free pattern as View, on the field az.
                _DVecadEvents_MouseSnapEventHandler current = az, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref az, (_DVecadEvents_MouseSnapEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_MouseSnapEventHandler current = az, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref az, (_DVecadEvents_MouseSnapEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_PolyFillEventHandler PolyFill
        {
            add
            {
                // Same lock-free pattern as View, on the field ba.
                _DVecadEvents_PolyFillEventHandler current = ba, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ba, (_DVecadEvents_PolyFillEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_PolyFillEventHandler current = ba, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref ba, (_DVecadEvents_PolyFillEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EntRotateEventHandler EntRotate
        {
            add
            {
                // Same lock-free pattern as View, on the field bb.
                _DVecadEvents_EntRotateEventHandler current = bb, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref bb, (_DVecadEvents_EntRotateEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_EntRotateEventHandler current = bb, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref bb, (_DVecadEvents_EntRotateEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_EntScaleEventHandler EntScale
        {
            add
            {
                // Same lock-free pattern as View, on the field bc.
                _DVecadEvents_EntScaleEventHandler current = bc, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref bc, (_DVecadEvents_EntScaleEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_EntScaleEventHandler current = bc, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref bc, (_DVecadEvents_EntScaleEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_MouseWheelEventHandler MouseWheelEvent
        {
            add
            {
                // Same lock-free pattern as View, on the field bd. This event is declared
                // separately from the MouseWheel event inherited from Control, so a handler
                // attached there is not called for this one.
                _DVecadEvents_MouseWheelEventHandler current = bd, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref bd, (_DVecadEvents_MouseWheelEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_MouseWheelEventHandler current = bd, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref bd, (_DVecadEvents_MouseWheelEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        public event _DVecadEvents_BlockCreateEventHandler BlockCreate
        {
            add
            {
                // Same lock-free pattern as View, on the field be.
                _DVecadEvents_BlockCreateEventHandler current = be, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref be, (_DVecadEvents_BlockCreateEventHandler)System.Delegate.Combine(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
            remove
            {
                _DVecadEvents_BlockCreateEventHandler current = be, previous;
                do
                {
                    previous = current;
                    current = System.Threading.Interlocked.CompareExchange(ref be, (_DVecadEvents_BlockCreateEventHandler)System.Delegate.Remove(previous, value), previous);
                } while (!object.ReferenceEquals(current, previous));
            }
        }

        /// <summary>
        /// Sets the lock state of the entity with handle hEnt by passing both values straight to
        /// the control. bLock is an int rather than a bool, and this wrapper passes any value
        /// through without checking it.
        /// </summary>
        public virtual void EntityPutLocked(int hEnt, int bLock)
        {
            // Fail fast with the AxHost exception that names this member when no control instance
            // is attached, for example before the handle is created or after it is destroyed.
            // Without this, the call below would throw a bare NullReferenceException.
            if (ocx == null)
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityPutLocked", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            // Runs synchronously on the control. Any exception it raises reaches the caller
            // unchanged.
            ocx.EntityPutLocked(hEnt, bLock);
        }

        /// <summary>
        /// Forwards hEnt to the control and returns its sbyte result. This wrapper does not
        /// interpret the result, so callers must check it themselves.
        /// </summary>
        public virtual sbyte AddEdge(int hEnt)
        {
            // Same readiness check as EntityPutLocked. The name given to the exception matches
            // this member, so the error points at the right call.
            if (ocx == null)
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddEdge", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            // The result is returned exactly as received. It is not converted to a bool or checked
            // here.
            sbyte returnValue = ocx.AddEdge(hEnt);
            return returnValue;
        }

        /// <summary>
        /// Trims the entity with handle hEnt at the point (x, y). The coordinates go through as
        /// doubles without any range check or conversion.
        /// </summary>
        public virtual sbyte EntityTrim(int hEnt, double x, double y)
        {
            // Same readiness check as EntityPutLocked. When ocx is null, nothing is sent to the
            // control.
            if (ocx == null)
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityTrim", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            // Zero, negative or non-finite coordinates are passed to the control exactly as given.
            sbyte returnValue = ocx.EntityTrim(hEnt, x, y);
            return returnValue;
        }

        /// <summary>
        /// Extends the entity with handle hEnt toward (x, y). It mirrors EntityTrim in its
        /// arguments, its check and its unconverted sbyte result.
        /// </summary>
        public virtual sbyte EntityExtend(int hEnt, double x, double y)
        {
            // Same readiness check as EntityPutLocked, with this member's name in the exception.
            if (ocx == null)
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EntityExtend", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            // The result comes back without interpretation, so callers must compare it themselves.
            sbyte returnValue = ocx.EntityExtend(hEnt, x, y);
            return returnValue;
        }

        /// <summary>
        /// Sets the selection colour by passing the int straight to the control. This wrapper does
        /// no conversion from System.Drawing.Color, so callers must supply the integer form the
        /// control expects.
        /// </summary>
        public virtual void SelColor(int color)
        {
            // Same readiness check as EntityPutLocked. Setting the colour before the control
            // exists throws here instead of being ignored.
            if (ocx == null)
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            ocx.SelColor(color);
        }
    }
}
