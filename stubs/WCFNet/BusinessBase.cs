// Stand-in for the WCFNet business-object framework: the base classes of editable and read-only
// objects, lists and commands, with the state flags (new, dirty, deleted, child) that the data
// portal and the lists act on.
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace WCFNet
{
    /// <summary>State of an editable object, as the portal and the lists read and set it.</summary>
    public interface IEditableBusinessObject
    {
        bool IsNew { get; }
        bool IsDirty { get; }
        bool IsDeleted { get; }
        void MarkNewObject();
        void MarkOldObject();
        void DeleteChild();
    }

    internal interface IEditableList
    {
    }

    [Serializable]
    public abstract class BusinessBase<T> : IEditableBusinessObject, INotifyPropertyChanged where T : BusinessBase<T>
    {
        private bool _isNew = true;
        private bool _isDirty = true;
        private bool _isDeleted;
        private bool _isChild;

        [field: NonSerialized]
        public event PropertyChangedEventHandler PropertyChanged;

        public bool IsNew { get { return _isNew; } }
        public virtual bool IsDirty { get { return _isDirty; } }
        public bool IsDeleted { get { return _isDeleted; } }
        public bool IsChild { get { return _isChild; } }
        public virtual bool IsValid { get { return true; } }

        protected void MarkNew() { _isNew = true; _isDeleted = false; MarkDirty(); }
        protected void MarkOld() { _isNew = false; MarkClean(); }
        protected void MarkDeleted() { _isDeleted = true; MarkDirty(); }
        protected void MarkAsChild() { _isChild = true; }
        protected void MarkClean() { _isDirty = false; }
        protected void MarkDirty() { MarkDirty(false); }
        protected void MarkDirty(bool suppressEvent)
        {
            _isDirty = true;
            if (!suppressEvent) OnPropertyChanged(string.Empty);
        }

        void IEditableBusinessObject.MarkNewObject() { MarkNew(); }
        void IEditableBusinessObject.MarkOldObject() { MarkOld(); }
        void IEditableBusinessObject.DeleteChild() { MarkDeleted(); }

        protected void PropertyHasChanged(string propertyName)
        {
            MarkDirty(true);
            OnPropertyChanged(propertyName);
        }

        protected virtual void OnPropertyChanged(string propertyName)
        {
            PropertyChangedEventHandler h = PropertyChanged;
            if (h != null) h(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>Every property may be read; no authorisation rules are set in this program.</summary>
        protected bool CanReadProperty(string propertyName, bool throwOnFalse) { return true; }
        protected bool CanWriteProperty(string propertyName, bool throwOnFalse) { return true; }

        protected virtual object GetIdValue() { return null; }

        /// <summary>A deep copy, made by serializing the object.</summary>
        public virtual T Clone()
        {
            System.Runtime.Serialization.Formatters.Binary.BinaryFormatter f = new System.Runtime.Serialization.Formatters.Binary.BinaryFormatter();
            using (System.IO.MemoryStream ms = new System.IO.MemoryStream())
            {
                f.Serialize(ms, this);
                ms.Position = 0;
                return (T)f.Deserialize(ms);
            }
        }


        public virtual T Save()
        {
            if (IsChild) throw new NotSupportedException("A child object is saved through its parent");
            if (!IsValid) throw new InvalidOperationException("The object is not valid and cannot be saved");
            if (!IsDirty) return (T)this;
            return DataPortal.Update<T>((T)this);
        }

        protected virtual void DataPortal_Create() { }
        protected virtual void DataPortal_Fetch(object criteria) { throw new NotSupportedException("DataPortal_Fetch is not implemented"); }
        protected virtual void DataPortal_Insert() { throw new NotSupportedException("DataPortal_Insert is not implemented"); }
        protected virtual void DataPortal_Update() { throw new NotSupportedException("DataPortal_Update is not implemented"); }
        protected virtual void DataPortal_DeleteSelf() { throw new NotSupportedException("DataPortal_DeleteSelf is not implemented"); }
        protected virtual void DataPortal_Delete(object criteria) { throw new NotSupportedException("DataPortal_Delete is not implemented"); }
    }

    [Serializable]
    public abstract class ReadOnlyBase<T> where T : ReadOnlyBase<T>
    {
        protected virtual object GetIdValue() { return null; }
        protected virtual void DataPortal_Fetch(object criteria) { throw new NotSupportedException("DataPortal_Fetch is not implemented"); }
    }

    [Serializable]
    public abstract class CommandBase
    {
        protected virtual void DataPortal_Execute() { throw new NotSupportedException("DataPortal_Execute is not implemented"); }
    }

    /// <summary>
    /// An editable list of child objects. A removed child is kept in DeletedList until the list is
    /// saved, so that Child_Update can delete it.
    /// </summary>
    [Serializable]
    public abstract class BusinessListBase<T, C> : BindingList<C>, IEditableList where T : BusinessListBase<T, C>
    {
        private readonly List<C> _deleted = new List<C>();
        private bool _isChild;

        protected List<C> DeletedList { get { return _deleted; } }
        public bool IsChild { get { return _isChild; } }
        protected void MarkAsChild() { _isChild = true; }

        public virtual bool IsDirty
        {
            get
            {
                if (_deleted.Count > 0) return true;
                foreach (C item in this)
                {
                    IEditableBusinessObject b = item as IEditableBusinessObject;
                    if (b != null && (b.IsDirty || b.IsNew)) return true;
                }
                return false;
            }
        }
        public virtual bool IsValid { get { return true; } }

        protected override void RemoveItem(int index)
        {
            C item = this[index];
            IEditableBusinessObject b = item as IEditableBusinessObject;
            if (b != null)
            {
                b.DeleteChild();
                if (!b.IsNew) _deleted.Add(item);
            }
            base.RemoveItem(index);
        }

        public virtual T Save()
        {
            if (IsChild) throw new NotSupportedException("A child list is saved through its parent");
            return DataPortal.Update<T>((T)this);
        }

        /// <summary>
        /// Writes the children: Child_DeleteSelf for each removed child, Child_Insert for each new
        /// one and Child_Update for each changed one, passing the parameters on.
        /// </summary>
        protected virtual void Child_Update(params object[] parameters)
        {
            bool raise = RaiseListChangedEvents;
            RaiseListChangedEvents = false;
            try
            {
                foreach (C item in _deleted)
                    if (DataPortal.HasMethod(item.GetType(), "Child_DeleteSelf"))
                        DataPortal.Call(item, "Child_DeleteSelf", parameters);
                _deleted.Clear();
                foreach (C item in this)
                {
                    IEditableBusinessObject b = item as IEditableBusinessObject;
                    if (b == null) continue;
                    if (b.IsNew) DataPortal.Call(item, "Child_Insert", parameters);
                    else if (b.IsDirty) DataPortal.Call(item, "Child_Update", parameters);
                }
            }
            finally
            {
                RaiseListChangedEvents = raise;
            }
        }

        protected virtual void DataPortal_Create() { }
        protected virtual void DataPortal_Fetch(object criteria) { throw new NotSupportedException("DataPortal_Fetch is not implemented"); }
        protected virtual void DataPortal_Update() { throw new NotSupportedException("DataPortal_Update is not implemented"); }
        protected virtual void DataPortal_Delete(object criteria) { throw new NotSupportedException("DataPortal_Delete is not implemented"); }
    }
}
