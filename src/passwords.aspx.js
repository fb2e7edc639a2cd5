<script type="text/javascript">
// The page's head script. The page class writes it in twelve slices of this text, with values of the
// page and of the user's Session between them; each slice is padded with blank space to its size.

// Runs on every load: scrolls to the chosen node, sizes the tree and sets the toggle links' visibility.
function pageLoad() {
                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                       
    {
        var PasswordListID = '");
    if (treeView) {
        resizeRadTree();
    }
                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                          
    var ToggleVisibility = '';
    if (ToggleVisibility == 'false') {
        $('#TogglePLButton2').hide();
        $('#ToggleFavoritesButton').hide();
    }
}
                                                                                                                                                                                                                                                                                                       

function ScrollNode(PasswordListID) {
    var tree = $find("").style.height = pageHeight + "px";
}
                                                                                                                                                                                    

$(window).resize(function () {
    if ($find("")) {
        resizeRadTree();
    }
});
                                                                                                                                                                                             

function submitDrop() {
    $find("").ajaxRequestWithTarget('ProcessNodeDropButton', '');
}

// processnode.aspx, in the hidden frame, records in the Session that the user opened or closed a node.
function processNode(node, expanded) {
    $get("processnode_frame").src = "processnode.aspx?NodeValue=" + encodeURIComponent(node.get_value()) + "&Expanded=" + expanded;
}

function onNodeExpand(sender, args) {
    processNode(args.get_node(), true);
}

function onNodeCollapse(sender, args) {
    processNode(args.get_node(), false);
}
                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                           

    var UserAccountSiteID = '';
                                                                                                                                                                                                                                                                                                                                                    
    var NestedPasswordLists = '';

// Enables the menu's items that the account may use on the node: Passwords Home, a folder or a list.
function ContextMenuShowing(sender, args) {
    var node = args.get_node();
    var menu = args.get_menu();
    function setItem(value, enabled) {
        var item = menu.findItemByValue(value);
        if (enabled) item.enable(); else item.disable();
    }
    if (node.get_value() != '0') {
                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                      
        var CreatePasswordFolders = '';
        if (node.get_attributes().getAttribute("Folder") == 'True') {
            setItem("AddFolder", CreatePasswordFolders == 'True');
            setItem("AddPrivatePasswordList", CreatePrivatePasswordLists == 'True');
            setItem("AddSharedPasswordList", CreateSharedPasswordLists == 'True');
        } else {
            setItem("AddFolder", false);
            setItem("AddPrivatePasswordList", NestedPasswordLists == 'True' && CreatePrivatePasswordLists == 'True');
            setItem("AddSharedPasswordList", NestedPasswordLists == 'True' && CreateSharedPasswordLists == 'True');
        }
        setItem("EditProperties", true);
        setItem("ViewPermissions", AllowViewPasswordListPermissions == 'True');
    } else {
                                                                                                                                                                               
        var CreateSharedPasswordListsPasswordsHome = '';
        setItem("AddFolder", CreateFoldersPasswordsHome == 'True');
        setItem("AddPrivatePasswordList", CreatePrivatePasswordListsPasswordsHome == 'True');
        setItem("AddSharedPasswordList", CreateSharedPasswordListsPasswordsHome == 'True');
        setItem("EditProperties", false);
        setItem("ViewPermissions", false);
    }
}

// Hands the chosen action to the larger program: its page, named by the item's value, in a new window.
function onClientContextMenuItemClicking(sender, args) {
    window.open(args.get_menuItem().get_value() + ".aspx?PasswordListID=" + encodeURIComponent(args.get_node().get_value()) +
        "&UserAccountSiteID=" + encodeURIComponent(UserAccountSiteID));
}

// A drop above or below a node goes into that node's parent. A drop into a Password List needs nested
// lists; else the hidden boxes are filled from the two nodes and ProcessNodeDropButton posts them.
function onNodeDropping(sender, args) {
    var source = args.get_sourceNode();
    var dest = args.get_destNode();
    if (args.get_dropPosition() != "over") dest = dest.get_parent();
                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                             
    var NestedPasswordLists = '';
    if (!dest || !source.get_parent()) {
        args.set_cancel(true);
        return;
    }
    if (dest.get_attributes().getAttribute("Folder") == 'False' && NestedPasswordLists != 'True') {
        args.set_cancel(true);
        alert("A Password List cannot be moved into another Password List.");
        return;
    }
    $get("ParentNodeValueBeforeDrag").value = source.get_parent().get_value();
    fillNodeBoxes("SourceNode", source);
    fillNodeBoxes("DestNode", dest);
    submitDrop();
}

function fillNodeBoxes(prefix, node) {
    var attributes = node.get_attributes();
    $get(prefix + "Value").value = node.get_value();
    $get(prefix + "Text").value = node.get_text();
    $get(prefix + "Folder").value = attributes.getAttribute("Folder");
    $get(prefix + "Private").value = attributes.getAttribute("Private");
    $get(prefix + "PropagatePermissions").value = attributes.getAttribute("PropagatePermissions");
}
                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                            

function onNodeClicked(sender, args) {
    $get("").value = args.get_node().get_value();
}
                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                                              
</script>