// Stand-in for System.DirectoryServices.AccountManagement (the machine's and the domain's accounts), which
// Mono does not ship: a plain stand-in for the sign-in service, in which no account is found, so a user
// belongs to no local group. Only the members that 010_TelvoVio's ActiveDirectoryGroup calls.
using System;
using System.Collections.Generic;
using System.Linq;

namespace System.DirectoryServices.AccountManagement {
    public enum ContextType { Machine, Domain, ApplicationDirectory }

    public class PrincipalContext : IDisposable {
        public PrincipalContext(ContextType contextType) {
            ContextType = contextType;
        }

        public ContextType ContextType { get; }

        public void Dispose() {
        }
    }

    public abstract class Principal : IDisposable {
        public string SamAccountName { get; set; }

        public Type GetUnderlyingObjectType() {
            return GetType();
        }

        /// <summary>The groups the account belongs to.</summary>
        public IEnumerable<Principal> GetGroups() {
            return Enumerable.Empty<Principal>();
        }

        public void Dispose() {
        }
    }

    public class UserPrincipal : Principal {
        /// <summary>The account of that name: none, as no account service is at hand.</summary>
        public static UserPrincipal FindByIdentity(PrincipalContext context, string identityValue) {
            return null;
        }
    }
}
