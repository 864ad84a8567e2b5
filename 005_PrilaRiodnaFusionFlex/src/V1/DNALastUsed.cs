/*
 * Holds one record of a credential's last use as a flat set of typed properties: address, site,
 * card and personnel type and flag integers, company, credential and user ids, person names,
 * legacy card and facility strings, and a timestamp. The XmlRpcMissingMapping attribute makes
 * XML-RPC mapping ignore members that are missing, rather than failing. Every setter follows one
 * pattern: it stores the value and then raises a change notification through the inherited
 * TriggerPropertyChanged, but only when the new value differs from the stored one. The two
 * constants give web services a version string and a module name.
 */
namespace PrilaRio.dnaFusion.Flex.V1
{
using System;
using System.ComponentModel;
using System.CodeDom.Compiler;
using System.Reflection;
using CookComputing.XmlRpc;

using PrilaRio.dnaFusion.Flex.Common;

    /// <summary>
    /// Object summary: DNA credential last used information
    /// </summary>
    [Serializable]
    [Obfuscation( Exclude = true )]
    [XmlRpcMissingMapping( MappingAction.Ignore )]
    public class DNALastUsed : PrilaRio.dnaFusion.Flex.Common.ComplexType 
    {
        /// <summary>
        /// Method summary: Default constructor
        /// </summary>
        public DNALastUsed()
        {

	    }


        /// <summary>
        /// Property summary: Flex version number (provides a version string for web services)
        /// </summary>
        [NonSerialized]
        public const string FlexVersion = "1.22";
        /// <summary>
        /// Property summary: Flex library target name (provides a service module name for web services)
        /// </summary>
        [NonSerialized]
        public const string FlexLibrary = "PrilaRio.dnaFusion.Flex.V1";


        /// <summary>
        /// Property summary: Data property for Address
        /// </summary>
        public virtual string Address
        {
            get
            {
                // Returns the backing field as it stands, so before any assignment the result is
                // null.
                return this.__Address;
            }
            set
            {
                // String inequality compares contents, not references. Assigning a different
                // instance holding the same text as the current value changes nothing and raises
                // no notification. Assigning null while the field is still null is also silent.
                if ( this.__Address != value )
                {
                    // The field is written before the notification fires, so any handler that
                    // reads Address inside the event already sees the new value. Swapping these
                    // two lines would hand handlers the old value.
                    this.__Address = value;
                    // The literal must match the property name exactly, because listeners that
                    // filter notifications by name rely on it. Renaming the property without
                    // updating this string would break them silently.
                    this.TriggerPropertyChanged( "Address" );
                }
                return;
            }
        }
        /// <summary>
        /// Backing store for Address, left null until a differing value is set.
        /// </summary>
        private string __Address;


        /// <summary>
        /// Property summary: Data property for CardFlags
        /// </summary>
        public virtual int CardFlags
        {
            get
            {
                return this.__CardFlags;
            }
            set
            {
                // Plain integer comparison. On a fresh object the field is 0, so setting CardFlags
                // to 0 raises nothing. Setting it to 4 stores the value and raises one
                // notification, and setting 4 again raises none.
                if ( this.__CardFlags != value )
                {
                    this.__CardFlags = value;
                    this.TriggerPropertyChanged( "CardFlags" );
                }
                return;
            }
        }
        /// <summary>
        /// Backing store for CardFlags, 0 by default, so a never-set value cannot be told apart
        /// from an explicit 0.
        /// </summary>
        private int __CardFlags;


        /// <summary>
        /// Property summary: Data property for CardType
        /// </summary>
        public virtual int CardType
        {
            get
            {
                return this.__CardType;
            }
            set
            {
                if ( this.__CardType != value )
                {
                    this.__CardType = value;
                    this.TriggerPropertyChanged( "CardType" );
                }
                return;
            }
        }
        private int __CardType;


        /// <summary>
        /// Property summary: Data property for CompanyId
        /// </summary>
        public virtual int CompanyId
        {
            get
            {
                return this.__CompanyId;
            }
            set
            {
                // Same guard as the other integer properties. Redundant assignments, such as a
                // repeated mapping of an unchanged CompanyId, produce no notification traffic.
                if ( this.__CompanyId != value )
                {
                    this.__CompanyId = value;
                    this.TriggerPropertyChanged( "CompanyId" );
                }
                return;
            }
        }
        private int __CompanyId;


        /// <summary>
        /// Property summary: Data property for CredentialId
        /// </summary>
        public virtual int CredentialId
        {
            get
            {
                return this.__CredentialId;
            }
            set
            {
                if ( this.__CredentialId != value )
                {
                    this.__CredentialId = value;
                    this.TriggerPropertyChanged( "CredentialId" );
                }
                return;
            }
        }
        private int __CredentialId;


        /// <summary>
        /// Property summary: Data property for Description
        /// </summary>
        public virtual string Description
        {
            get
            {
                return this.__Description;
            }
            set
            {
                // String comparison here is ordinal and case-sensitive. Changing "Lobby" to
                // "lobby" counts as a change and raises a notification.
                if ( this.__Description != value )
                {
                    this.__Description = value;
                    this.TriggerPropertyChanged( "Description" );
                }
                return;
            }
        }
        private string __Description;


        /// <summary>
        /// Property summary: Data property for FirstName
        /// </summary>
        public virtual string FirstName
        {
            get
            {
                return this.__FirstName;
            }
            set
            {
                // An empty string and null are different values here. Replacing a null FirstName
                // with "" stores the empty string and raises a notification.
                if ( this.__FirstName != value )
                {
                    this.__FirstName = value;
                    this.TriggerPropertyChanged( "FirstName" );
                }
                return;
            }
        }
        private string __FirstName;


        /// <summary>
        /// Property summary: Data property for LastName
        /// </summary>
        public virtual string LastName
        {
            get
            {
                return this.__LastName;
            }
            set
            {
                if ( this.__LastName != value )
                {
                    this.__LastName = value;
                    this.TriggerPropertyChanged( "LastName" );
                }
                return;
            }
        }
        private string __LastName;


        /// <summary>
        /// Property summary: Data property for LastUsed
        /// </summary>
        public virtual DateTime LastUsed
        {
            get
            {
                return this.__LastUsed;
            }
            set
            {
                // DateTime inequality compares only the tick count and ignores Kind. A UTC value
                // and a local value with identical ticks count as equal, so the stored Kind stays
                // as it was and no notification is raised.
                if ( this.__LastUsed != value )
                {
                    this.__LastUsed = value;
                    this.TriggerPropertyChanged( "LastUsed" );
                }
                return;
            }
        }
        /// <summary>
        /// Holds DateTime.MinValue until set, so assigning MinValue to a fresh object raises no
        /// notification.
        /// </summary>
        private DateTime __LastUsed;


        /// <summary>
        /// Property summary: Data property for LegacyCardNumber
        /// </summary>
        public virtual string LegacyCardNumber
        {
            get
            {
                return this.__LegacyCardNumber;
            }
            set
            {
                // Both legacy properties are held as strings, so values are compared textually.
                // "0123" and "123" differ and each raises a notification when swapped for the
                // other.
                if ( this.__LegacyCardNumber != value )
                {
                    this.__LegacyCardNumber = value;
                    this.TriggerPropertyChanged( "LegacyCardNumber" );
                }
                return;
            }
        }
        private string __LegacyCardNumber;


        /// <summary>
        /// Property summary: Data property for LegacyFacilityCode
        /// </summary>
        public virtual string LegacyFacilityCode
        {
            get
            {
                return this.__LegacyFacilityCode;
            }
            set
            {
                if ( this.__LegacyFacilityCode != value )
                {
                    this.__LegacyFacilityCode = value;
                    this.TriggerPropertyChanged( "LegacyFacilityCode" );
                }
                return;
            }
        }
        /// <summary>
        /// Backing store for LegacyFacilityCode, null until a differing value is assigned.
        /// </summary>
        private string __LegacyFacilityCode;


        /// <summary>
        /// Property summary: Data property for PersonnelFlags
        /// </summary>
        public virtual int PersonnelFlags
        {
            get
            {
                return this.__PersonnelFlags;
            }
            set
            {
                if ( this.__PersonnelFlags != value )
                {
                    this.__PersonnelFlags = value;
                    this.TriggerPropertyChanged( "PersonnelFlags" );
                }
                return;
            }
        }
        private int __PersonnelFlags;


        /// <summary>
        /// Property summary: Data property for PersonnelType
        /// </summary>
        public virtual int PersonnelType
        {
            get
            {
                return this.__PersonnelType;
            }
            set
            {
                // Like the other integer properties, there is no range check. Any int, including
                // negative values, is stored as long as it differs from the current one.
                if ( this.__PersonnelType != value )
                {
                    this.__PersonnelType = value;
                    this.TriggerPropertyChanged( "PersonnelType" );
                }
                return;
            }
        }
        private int __PersonnelType;


        /// <summary>
        /// Property summary: Data property for Site
        /// </summary>
        public virtual string Site
        {
            get
            {
                return this.__Site;
            }
            set
            {
                // Reassigning the same Site text leaves both the field and listeners untouched.
                if ( this.__Site != value )
                {
                    this.__Site = value;
                    this.TriggerPropertyChanged( "Site" );
                }
                return;
            }
        }
        private string __Site;


        /// <summary>
        /// Property summary: Data property for UserId
        /// </summary>
        public virtual int UserId
        {
            get
            {
                return this.__UserId;
            }
            set
            {
                if ( this.__UserId != value )
                {
                    this.__UserId = value;
                    // The notification comes last in the setter, after the store. By the time
                    // handlers run, UserId already reports the new value.
                    this.TriggerPropertyChanged( "UserId" );
                }
                return;
            }
        }
        /// <summary>
        /// Backing store for UserId, 0 until a differing value is assigned.
        /// </summary>
        private int __UserId;
    }
}
