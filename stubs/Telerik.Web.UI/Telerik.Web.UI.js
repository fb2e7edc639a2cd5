// Stand-in for the Telerik.Web.UI client library: the client objects of RadTreeView and RadAjaxManager,
// with only the members that the page script calls. It needs MicrosoftAjax.js and jQuery.
Type.registerNamespace("Telerik.Web.UI");
(function (T) {
    $("<style>").text(".rtUL, .RadMenu ul { list-style: none; margin: 0; padding-left: 16px; } .rtPlus, .rtMinus, .rtSp { display: inline-block; width: 14px; vertical-align: top; cursor: pointer; }" +
        " .rtPlus:before { content: '+'; } .rtMinus:before { content: '-'; } .rtIn { cursor: default; padding: 0 3px; } .rtSelected { background: #d9e8f6; }" +
        " .RadMenu { background: #fff; border: 1px solid #b6b8be; padding: 3px 8px 3px 0; z-index: 1000; } .rmLink { color: #000; text-decoration: none; }").appendTo("head");

    function EventArgs(props) {
        this._cancel = false;
        for (var name in props) this["get_" + name] = (function (v) { return function () { return v; }; })(props[name]);
    }
    EventArgs.prototype.set_cancel = function (cancel) { this._cancel = cancel; };

    function Node(tree, li) { this._tree = tree; this._li = li; }
    Node.prototype = {
        get_value: function () { return this._li.getAttribute("data-value"); },
        get_text: function () { return $(this._li).find(".rtIn:first").text(); },
        get_attributes: function () { var li = this._li; return { getAttribute: function (name) { return li.getAttribute(name); } }; },
        get_parent: function () { var li = $(this._li).parent().closest("li.rtLI")[0]; return li ? new Node(this._tree, li) : null; },
        scrollIntoView: function () { this._li.scrollIntoView(); }
    };

    function MenuItem(li) { this._li = li; }
    MenuItem.prototype = {
        get_value: function () { return this._li.getAttribute("data-value"); },
        enable: function () { $(this._li).children("a").removeClass("rmDisabled"); },
        disable: function () { $(this._li).children("a").addClass("rmDisabled"); }
    };

    function Menu(element) { this._element = element; }
    Menu.prototype.findItemByValue = function (value) {
        var li = $(this._element).find("li.rmItem").filter(function () { return this.getAttribute("data-value") == value; })[0];
        return li ? new MenuItem(li) : null;
    };

    T.RadTreeView = function (element) { T.RadTreeView.initializeBase(this, [element]); };
    T.RadTreeView.prototype = {
        get_config: function () { return this._config; },
        set_config: function (config) { this._config = config; },
        initialize: function () {
            T.RadTreeView.callBaseMethod(this, "initialize");
            var tree = this, element = this.get_element(), menu = $(element).children(".RadMenu").appendTo(document.body)[0];
            $(element).on("click", ".rtPlus, .rtMinus", function () { tree._toggle($(this).closest("li.rtLI")); });
            $(element).on("click", ".rtIn", function () {
                $(element).find(".rtSelected").removeClass("rtSelected");
                $(this).addClass("rtSelected");
                tree._raise("NodeClicked", { node: tree._node(this) });
            });
            $(element).on("contextmenu", ".rtIn", function (e) {
                e.preventDefault();
                var node = tree._node(this);
                if (!menu || !tree._raise("ContextMenuShowing", { node: node, menu: new Menu(menu) })) return;
                tree._menuNode = node;
                $(menu).css({ left: e.pageX, top: e.pageY }).show();
            });
            $(menu).on("click", "li.rmItem", function (e) {
                e.preventDefault();
                if ($(this).children("a").hasClass("rmDisabled")) return;
                if (tree._raise("ContextMenuItemClicking", { node: tree._menuNode, menuItem: new MenuItem(this) })) $(menu).hide();
            });
            $(document).on("mousedown", function (e) { if (!$(e.target).closest(menu).length) $(menu).hide(); });
            $(element).on("mousedown", ".rtIn", function (e) {
                if (!tree._config.dragDrop || e.which != 1) return;
                var source = this, x = e.pageX, y = e.pageY, dragging = false;
                e.preventDefault();
                $(document).on("mousemove.rtDrag", function (m) {
                    dragging = dragging || Math.abs(m.pageX - x) + Math.abs(m.pageY - y) > 4;
                }).on("mouseup.rtDrag", function (u) {
                    $(document).off(".rtDrag");
                    var target = $(u.target).closest(".rtTop", element)[0];
                    if (!dragging || !target || target == source.parentNode) return;
                    var box = target.getBoundingClientRect(), position = "over";
                    if (tree._config.between) {
                        position = u.clientY < box.top + box.height / 4 ? "above" : u.clientY > box.bottom - box.height / 4 ? "below" : "over";
                    }
                    tree._raise("NodeDropping", { sourceNode: tree._node(source), destNode: tree._node(target), dropPosition: position });
                });
            });
        },
        findNodeByValue: function (value) {
            var li = $(this.get_element()).find("li.rtLI").filter(function () { return this.getAttribute("data-value") == value; })[0];
            return li ? new Node(this, li) : null;
        },
        _node: function (inner) { return new Node(this, $(inner).closest("li.rtLI")[0]); },
        _raise: function (name, props) {
            var handler = window[this._config[name]], args = new EventArgs(props);
            if (handler) handler(this, args);
            return !args._cancel;
        },
        _toggle: function (li) {
            var list = li.children("ul"), open = list.is(":visible");
            if (!this._raise(open ? "NodeCollapsing" : "NodeExpanding", { node: new Node(this, li[0]) })) return;
            if (!list.length) {
                var path = li.parents("li.rtLI").addBack().map(function () { return this.getAttribute("data-value"); }).get();
                __doPostBack(this._config.uniqueID, "Expand:" + path.join("/"));
                return;
            }
            list.toggle(!open);
            li.find(".rtTop:first > span:first").attr("class", open ? "rtPlus" : "rtMinus");
        }
    };
    T.RadTreeView.registerClass("Telerik.Web.UI.RadTreeView", Sys.UI.Control);

    T.RadAjaxManager = function (element) { T.RadAjaxManager.initializeBase(this, [element]); };
    T.RadAjaxManager.prototype = {
        ajaxRequestWithTarget: function (target, argument) { __doPostBack(target, argument); }
    };
    T.RadAjaxManager.registerClass("Telerik.Web.UI.RadAjaxManager", Sys.UI.Control);
})(Telerik.Web.UI);
