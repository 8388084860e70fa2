// Stand-in for the DevExpress repository items (DevExpress.XtraEditors.Repository): the settings
// an editor keeps in its Properties, and a component that holds such items for the form.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using DevExpress.Utils;

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItem : Component, ISupportInitialize
    {
        private int initCount;

        public string Name { get; set; }

        // Raised when a setting changes (once at EndInit while initialising).
        internal event EventHandler Changed;

        public void BeginInit()
        {
            initCount++;
        }

        public void EndInit()
        {
            if (initCount > 0) initCount--;
            OnChanged();
        }

        protected void OnChanged()
        {
            if (initCount == 0 && Changed != null) Changed(this, EventArgs.Empty);
        }
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        private char passwordChar;

        public RepositoryItemTextEdit()
        {
            Appearance = new AppearanceObject();
            Appearance.Changed += delegate { OnChanged(); };
        }

        public AppearanceObject Appearance { get; private set; }

        public char PasswordChar
        {
            get { return passwordChar; }
            set { passwordChar = value; OnChanged(); }
        }

        // Pressing Enter in the editor validates it as leaving it would.
        public bool ValidateOnEnterKey { get; set; }
    }

    public class PersistentRepository : Component
    {
        public PersistentRepository()
        {
            Items = new List<RepositoryItem>();
        }

        public PersistentRepository(IContainer container) : this()
        {
            container.Add(this);
        }

        public List<RepositoryItem> Items { get; private set; }
    }
}
