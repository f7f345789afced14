// Client functions of SolneZa.SDK.Web.UI.Button (224 UI/Button.vb), which links this file; the
// source holds none of them, so they are written from the button's server code. Its default client
// script is "return TCAButtonOnClientClick();"; a button that disables on submit gets DisableButton
// as its click handler, which validates the button's "validationgroup", disables it and posts back
// under its name (the server enables it again on that postback). A button with a confirm message
// calls confirmMe, which asks, runs the button's client script and, unless it answers false, posts
// back under the button's name.
function TCAButtonOnClientClick(validationGroup) {
    return typeof Page_ClientValidate !== 'function' || Page_ClientValidate(validationGroup || '');
}

function DisableButton() {
    if (this.disabled || !TCAButtonOnClientClick(this.getAttribute('validationgroup'))) return false;
    this.disabled = true;
    __doPostBack(this.name, '');
    return false;
}

function confirmMe(button, message, doPrompt, then) {
    if (!confirm(message) || then() === false) return false;
    __doPostBack(button.name, '');
    return false;
}

// Scripts run on this page: the theme shows the "has_js" blocks instead of the "no_js" ones.
document.documentElement.className += ' js';
