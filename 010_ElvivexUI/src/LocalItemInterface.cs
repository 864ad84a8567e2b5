/*
 * Contract for items that name their type, load themselves by integer ID and update themselves.
 */
using System;
using System.Windows.Forms;
using Elvivex.LIB;
using Elvivex.LIB.Log;

namespace Elvivex.UI
{
    public interface LocalItemInterface
    {
        String GetItemType();
        void LoadItemByID(int iId);
        void AutoUpdate();
    }
}
