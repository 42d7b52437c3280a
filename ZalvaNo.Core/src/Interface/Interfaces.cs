using System;

namespace ZalvaNo.Core.Interface
{
    /// <summary>An object identified by a string key.</summary>
    public interface IId
    {
        string Id { get; set; }
    }

    /// <summary>An object that checks its own values before it is saved.</summary>
    public interface IValidate
    {
        bool DoValidate();
    }

    /// <summary>A node of a tree kept by WBS codes: its own code and its parent's.</summary>
    public interface IWbs
    {
        string Wbs { get; set; }
        string Pwbs { get; set; }
    }

    /// <summary>Rights on one function node: show, new, modify, delete.</summary>
    public interface IPermission
    {
        bool IsShow { get; set; }
        bool CanNew { get; set; }
        bool CanModify { get; set; }
        bool CanDelete { get; set; }
    }

    /// <summary>A role's right on one function node.</summary>
    public interface IRoleAuthorize
    {
        string RoleFunID { get; set; }
        string FunID { get; set; }
    }

    /// <summary>An item that can be ticked in a choice list.</summary>
    public interface IChecked
    {
        bool Checked { get; set; }
    }

    /// <summary>A tree item that is either a catalog (folder) or a leaf.</summary>
    public interface ICatalog
    {
        bool IsCatalog { get; set; }
    }

    /// <summary>An object that belongs to a project.</summary>
    public interface IProject
    {
        string PrjId { get; set; }
        string PrjCode { get; set; }
        string PrjName { get; set; }
    }
}
